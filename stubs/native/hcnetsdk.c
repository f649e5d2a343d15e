/* Stand-in for the Windows DLL HCNetSDK.dll (the network SDK of a DVR / IP camera), for running
 * the weighbridge program under Mono on Linux. Holds only the NET_DVR_* calls the program's
 * clsCCTV makes. A DVR is a device that cannot be reached here, so this library talks to the
 * camera stand-in (stubs/Camera), or to anything that answers the same way, over HTTP:
 *   login    GET /ISAPI/System/deviceInfo                with the user and password (Basic)
 *   capture  GET /ISAPI/Streaming/channels/<ch>01/picture  and writes the JPEG it returns
 * Live view draws nothing: NET_DVR_RealPlay_V30 only hands out a play handle for a logged-in
 * channel. Errors are the SDK's numbers, read back with NET_DVR_GetLastError. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <netdb.h>
#include <sys/socket.h>
#include <sys/time.h>

#define NET_DVR_NOERROR 0
#define NET_DVR_PASSWORD_ERROR 1
#define NET_DVR_NOINIT 3
#define NET_DVR_NETWORK_FAIL_CONNECT 7
#define NET_DVR_NETWORK_SEND_ERROR 8
#define NET_DVR_NETWORK_RECV_ERROR 9
#define NET_DVR_NETWORK_RECV_TIMEOUT 10
#define NET_DVR_PARAMETER_ERROR 17
#define NET_DVR_CREATEFILE_ERROR 34
#define NET_DVR_ALLOC_RESOURCE_ERROR 41
#define NET_DVR_USERNOTEXIST 47

typedef struct {
    uint8_t sSerialNumber[48];
    uint8_t byAlarmInPortNum, byAlarmOutPortNum, byDiskNum, byDVRType;
    uint8_t byChanNum, byStartChan, byAudioChanNum, byIPChanNum;
    uint8_t byRes1[24];
} NET_DVR_DEVICEINFO_V30;

typedef struct {
    int32_t lChannel;
    int32_t lLinkMode;
    void *hPlayWnd;
    char *sMultiCastIP;
    uint8_t byProtoType;
    uint8_t byRes[3];
} NET_DVR_CLIENTINFO;

typedef struct {
    uint16_t wPicSize;
    uint16_t wPicQuality;
} NET_DVR_JPEGPARA;

#define MAX_USERS 64
#define MAX_PLAYS 128

static int g_init;
static uint32_t g_err;
static struct { int used; char host[128]; char port[12]; char auth[256]; int chans; } g_users[MAX_USERS];
static struct { int used; int user; int chan; } g_plays[MAX_PLAYS];

static int fail(uint32_t e) { g_err = e; return 0; }

static void base64(const char *in, char *out, size_t outlen)
{
    static const char t[] = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/";
    size_t n = strlen(in), o = 0;
    for (size_t i = 0; i < n && o + 5 < outlen; i += 3) {
        uint32_t v = (uint8_t)in[i] << 16;
        if (i + 1 < n) v |= (uint8_t)in[i + 1] << 8;
        if (i + 2 < n) v |= (uint8_t)in[i + 2];
        out[o++] = t[(v >> 18) & 63];
        out[o++] = t[(v >> 12) & 63];
        out[o++] = i + 1 < n ? t[(v >> 6) & 63] : '=';
        out[o++] = i + 2 < n ? t[v & 63] : '=';
    }
    out[o] = 0;
}

/* GET path from the device of user slot u; on success *status is the HTTP status and *body, *len
 * the body (malloc'd). Returns 0 or an SDK error number. */
static uint32_t http_get(int u, const char *path, int *status, char **body, size_t *len)
{
    struct addrinfo hints, *res = NULL;
    memset(&hints, 0, sizeof hints);
    hints.ai_family = AF_UNSPEC;
    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(g_users[u].host, g_users[u].port, &hints, &res) != 0 || !res)
        return NET_DVR_NETWORK_FAIL_CONNECT;
    int s = socket(res->ai_family, res->ai_socktype, res->ai_protocol);
    if (s < 0) { freeaddrinfo(res); return NET_DVR_NETWORK_FAIL_CONNECT; }
    struct timeval tv = { 5, 0 };
    setsockopt(s, SOL_SOCKET, SO_RCVTIMEO, &tv, sizeof tv);
    setsockopt(s, SOL_SOCKET, SO_SNDTIMEO, &tv, sizeof tv);
    if (connect(s, res->ai_addr, res->ai_addrlen) != 0) { close(s); freeaddrinfo(res); return NET_DVR_NETWORK_FAIL_CONNECT; }
    freeaddrinfo(res);

    char req[1024];
    int rl = snprintf(req, sizeof req, "GET %s HTTP/1.0\r\nHost: %s:%s\r\nAuthorization: Basic %s\r\nConnection: close\r\n\r\n",
                      path, g_users[u].host, g_users[u].port, g_users[u].auth);
    if (rl <= 0 || send(s, req, (size_t)rl, 0) != rl) { close(s); return NET_DVR_NETWORK_SEND_ERROR; }

    size_t cap = 65536, n = 0;
    char *buf = malloc(cap);
    if (!buf) { close(s); return NET_DVR_ALLOC_RESOURCE_ERROR; }
    for (;;) {
        if (n + 4096 > cap) {
            char *nb = realloc(buf, cap * 2);
            if (!nb) { free(buf); close(s); return NET_DVR_ALLOC_RESOURCE_ERROR; }
            buf = nb; cap *= 2;
        }
        ssize_t r = recv(s, buf + n, cap - n, 0);
        if (r < 0) { free(buf); close(s); return NET_DVR_NETWORK_RECV_TIMEOUT; }
        if (r == 0) break;
        n += (size_t)r;
    }
    close(s);
    char *hdr_end = NULL;
    for (size_t i = 0; i + 3 < n; i++)
        if (buf[i] == '\r' && buf[i + 1] == '\n' && buf[i + 2] == '\r' && buf[i + 3] == '\n') { hdr_end = buf + i + 4; break; }
    if (!hdr_end || n < 12 || strncmp(buf, "HTTP/1.", 7) != 0) { free(buf); return NET_DVR_NETWORK_RECV_ERROR; }
    *status = atoi(buf + 9);
    *len = n - (size_t)(hdr_end - buf);
    *body = malloc(*len + 1);
    if (!*body) { free(buf); return NET_DVR_ALLOC_RESOURCE_ERROR; }
    memcpy(*body, hdr_end, *len);
    (*body)[*len] = 0;
    free(buf);
    return NET_DVR_NOERROR;
}

static const char *xml_value(const char *xml, const char *tag, char *out, size_t outlen)
{
    char open[64];
    snprintf(open, sizeof open, "<%s>", tag);
    const char *p = strstr(xml, open);
    out[0] = 0;
    if (!p) return out;
    p += strlen(open);
    size_t i = 0;
    while (*p && *p != '<' && i + 1 < outlen) out[i++] = *p++;
    out[i] = 0;
    return out;
}

static int valid_user(int32_t u) { return u >= 0 && u < MAX_USERS && g_users[u].used; }

int32_t NET_DVR_Init(void) { g_init = 1; g_err = NET_DVR_NOERROR; return 1; }

int32_t NET_DVR_Cleanup(void)
{
    memset(g_users, 0, sizeof g_users);
    memset(g_plays, 0, sizeof g_plays);
    g_init = 0;
    return 1;
}

uint32_t NET_DVR_GetLastError(void) { return g_err; }

int32_t NET_DVR_Login_V30(const char *sDVRIP, int32_t wDVRPort, const char *sUserName, const char *sPassword, NET_DVR_DEVICEINFO_V30 *lpDeviceInfo)
{
    if (!g_init) { fail(NET_DVR_NOINIT); return -1; }
    if (!sDVRIP || !*sDVRIP || wDVRPort <= 0 || !sUserName || !sPassword || strlen(sDVRIP) >= sizeof g_users[0].host) { fail(NET_DVR_PARAMETER_ERROR); return -1; }
    int u;
    for (u = 0; u < MAX_USERS && g_users[u].used; u++) ;
    if (u == MAX_USERS) { fail(NET_DVR_ALLOC_RESOURCE_ERROR); return -1; }
    strcpy(g_users[u].host, sDVRIP);
    snprintf(g_users[u].port, sizeof g_users[u].port, "%d", (int)wDVRPort);
    char cred[256];
    snprintf(cred, sizeof cred, "%s:%s", sUserName, sPassword);
    base64(cred, g_users[u].auth, sizeof g_users[u].auth);

    int status = 0; char *body = NULL; size_t len = 0;
    uint32_t e = http_get(u, "/ISAPI/System/deviceInfo", &status, &body, &len);
    if (e != NET_DVR_NOERROR) { fail(e); return -1; }
    if (status == 401) { free(body); fail(NET_DVR_PASSWORD_ERROR); return -1; }
    if (status != 200) { free(body); fail(NET_DVR_NETWORK_RECV_ERROR); return -1; }

    char val[64];
    int chans = atoi(xml_value(body, "videoInputNum", val, sizeof val));
    g_users[u].chans = chans > 0 ? chans : 1;
    if (lpDeviceInfo) {
        memset(lpDeviceInfo, 0, sizeof *lpDeviceInfo);
        xml_value(body, "serialNumber", val, sizeof val);
        memcpy(lpDeviceInfo->sSerialNumber, val, strlen(val) < 48 ? strlen(val) : 48);
        lpDeviceInfo->byChanNum = (uint8_t)g_users[u].chans;
        lpDeviceInfo->byStartChan = 1;
    }
    free(body);
    g_users[u].used = 1;
    g_err = NET_DVR_NOERROR;
    return u;
}

int32_t NET_DVR_Logout_V30(int32_t lUserID)
{
    if (!g_init) return fail(NET_DVR_NOINIT);
    if (!valid_user(lUserID)) return fail(NET_DVR_USERNOTEXIST);
    for (int p = 0; p < MAX_PLAYS; p++)
        if (g_plays[p].used && g_plays[p].user == lUserID) g_plays[p].used = 0;
    g_users[lUserID].used = 0;
    g_err = NET_DVR_NOERROR;
    return 1;
}

int32_t NET_DVR_RealPlay_V30(int32_t lUserID, NET_DVR_CLIENTINFO *lpClientInfo, void *fRealDataCallBack_V30, void *pUser, uint32_t bBlocked)
{
    (void)fRealDataCallBack_V30; (void)pUser; (void)bBlocked;
    if (!g_init) { fail(NET_DVR_NOINIT); return -1; }
    if (!valid_user(lUserID)) { fail(NET_DVR_USERNOTEXIST); return -1; }
    if (!lpClientInfo || lpClientInfo->lChannel < 1 || lpClientInfo->lChannel > g_users[lUserID].chans) { fail(NET_DVR_PARAMETER_ERROR); return -1; }
    for (int p = 0; p < MAX_PLAYS; p++)
        if (!g_plays[p].used) {
            g_plays[p].used = 1;
            g_plays[p].user = lUserID;
            g_plays[p].chan = lpClientInfo->lChannel;
            g_err = NET_DVR_NOERROR;
            return p;
        }
    fail(NET_DVR_ALLOC_RESOURCE_ERROR);
    return -1;
}

int32_t NET_DVR_StopRealPlay(int32_t lRealHandle)
{
    if (!g_init) return fail(NET_DVR_NOINIT);
    if (lRealHandle < 0 || lRealHandle >= MAX_PLAYS || !g_plays[lRealHandle].used) return fail(NET_DVR_PARAMETER_ERROR);
    g_plays[lRealHandle].used = 0;
    g_err = NET_DVR_NOERROR;
    return 1;
}

int32_t NET_DVR_CaptureJPEGPicture(int32_t lUserID, int32_t lChannel, NET_DVR_JPEGPARA *lpJpegPara, const char *sPicFileName)
{
    (void)lpJpegPara;
    if (!g_init) return fail(NET_DVR_NOINIT);
    if (!valid_user(lUserID)) return fail(NET_DVR_USERNOTEXIST);
    if (lChannel < 1 || lChannel > g_users[lUserID].chans || !sPicFileName || !*sPicFileName) return fail(NET_DVR_PARAMETER_ERROR);

    char path[96];
    snprintf(path, sizeof path, "/ISAPI/Streaming/channels/%d01/picture", (int)lChannel);
    int status = 0; char *body = NULL; size_t len = 0;
    uint32_t e = http_get(lUserID, path, &status, &body, &len);
    if (e != NET_DVR_NOERROR) return fail(e);
    if (status == 401) { free(body); return fail(NET_DVR_PASSWORD_ERROR); }
    if (status != 200 || len == 0) { free(body); return fail(NET_DVR_NETWORK_RECV_ERROR); }
    FILE *f = fopen(sPicFileName, "wb");
    if (!f) { free(body); return fail(NET_DVR_CREATEFILE_ERROR); }
    size_t w = fwrite(body, 1, len, f);
    fclose(f);
    free(body);
    if (w != len) return fail(NET_DVR_CREATEFILE_ERROR);
    g_err = NET_DVR_NOERROR;
    return 1;
}
