/* Stand-in for the Windows DLL Cryptui.dll, for running under Mono on Linux.
 * Holds the two calls MeldeRio clsAssign_Certificate makes: CryptUIWizDigitalSign (no UI, subject
 * a file, signer a certificate context) and CryptUIWizFreeDigitalSignContext. It checks the
 * CRYPTUI_WIZ_DIGITAL_SIGN_INFO size and choices, reads the file named by pwszFileName and returns a
 * context whose blob is a SHA-256 digest of the file's bytes (own small implementation); it does
 * not write an Authenticode signature into the file. Errors go to errno, which Mono's SetLastError
 * reads: ERROR_FILE_NOT_FOUND (2) for a missing file, ERROR_INVALID_PARAMETER (87) for bad input. */
#include <stdio.h>
#include <errno.h>
#include "utf16.h"

#define ERROR_FILE_NOT_FOUND 2
#define ERROR_PATH_NOT_FOUND 3
#define ERROR_ACCESS_DENIED 5
#define ERROR_INVALID_PARAMETER 87
#define CRYPTUI_WIZ_NO_UI 1
#define CRYPTUI_WIZ_DIGITAL_SIGN_SUBJECT_FILE 1
#define CRYPTUI_WIZ_DIGITAL_SIGN_CERT 1

typedef struct {
    uint32_t dwSize;
    uint32_t dwSubjectChoice;
    const wchar16 *pwszFileName;
    uint32_t dwSigningCertChoice;
    const void *pSigningCertContext;
    const void *pwszTimestampURL;
    uint32_t dwAdditionalCertChoice;
    const void *pSignExtInfo;
} CRYPTUI_WIZ_DIGITAL_SIGN_INFO;

typedef struct {
    uint32_t dwSize;
    uint32_t cbBlob;
    uint8_t *pbBlob;
} CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT;

/* ---- SHA-256 (FIPS 180-4) ---- */
typedef struct { uint32_t h[8]; uint8_t b[64]; uint64_t len; } sha256_t;

static const uint32_t K[64] = {
    0x428a2f98, 0x71374491, 0xb5c0fbcf, 0xe9b5dba5, 0x3956c25b, 0x59f111f1, 0x923f82a4, 0xab1c5ed5,
    0xd807aa98, 0x12835b01, 0x243185be, 0x550c7dc3, 0x72be5d74, 0x80deb1fe, 0x9bdc06a7, 0xc19bf174,
    0xe49b69c1, 0xefbe4786, 0x0fc19dc6, 0x240ca1cc, 0x2de92c6f, 0x4a7484aa, 0x5cb0a9dc, 0x76f988da,
    0x983e5152, 0xa831c66d, 0xb00327c8, 0xbf597fc7, 0xc6e00bf3, 0xd5a79147, 0x06ca6351, 0x14292967,
    0x27b70a85, 0x2e1b2138, 0x4d2c6dfc, 0x53380d13, 0x650a7354, 0x766a0abb, 0x81c2c92e, 0x92722c85,
    0xa2bfe8a1, 0xa81a664b, 0xc24b8b70, 0xc76c51a3, 0xd192e819, 0xd6990624, 0xf40e3585, 0x106aa070,
    0x19a4c116, 0x1e376c08, 0x2748774c, 0x34b0bcb5, 0x391c0cb3, 0x4ed8aa4a, 0x5b9cca4f, 0x682e6ff3,
    0x748f82ee, 0x78a5636f, 0x84c87814, 0x8cc70208, 0x90befffa, 0xa4506ceb, 0xbef9a3f7, 0xc67178f2};

#define ROR(x, n) (((x) >> (n)) | ((x) << (32 - (n))))

static void sha256_block(sha256_t *c, const uint8_t *p)
{
    uint32_t w[64], v[8], i, t1, t2;
    for (i = 0; i < 16; i++) w[i] = (uint32_t)p[4 * i] << 24 | p[4 * i + 1] << 16 | p[4 * i + 2] << 8 | p[4 * i + 3];
    for (; i < 64; i++)
        w[i] = w[i - 16] + (ROR(w[i - 15], 7) ^ ROR(w[i - 15], 18) ^ (w[i - 15] >> 3)) + w[i - 7] +
               (ROR(w[i - 2], 17) ^ ROR(w[i - 2], 19) ^ (w[i - 2] >> 10));
    memcpy(v, c->h, sizeof v);
    for (i = 0; i < 64; i++) {
        t1 = v[7] + (ROR(v[4], 6) ^ ROR(v[4], 11) ^ ROR(v[4], 25)) + ((v[4] & v[5]) ^ (~v[4] & v[6])) + K[i] + w[i];
        t2 = (ROR(v[0], 2) ^ ROR(v[0], 13) ^ ROR(v[0], 22)) + ((v[0] & v[1]) ^ (v[0] & v[2]) ^ (v[1] & v[2]));
        memmove(v + 1, v, 7 * sizeof(uint32_t));
        v[4] += t1;
        v[0] = t1 + t2;
    }
    for (i = 0; i < 8; i++) c->h[i] += v[i];
}

static void sha256_init(sha256_t *c)
{
    static const uint32_t h0[8] = {0x6a09e667, 0xbb67ae85, 0x3c6ef372, 0xa54ff53a,
                                   0x510e527f, 0x9b05688c, 0x1f83d9ab, 0x5be0cd19};
    memcpy(c->h, h0, sizeof h0);
    c->len = 0;
}

static void sha256_add(sha256_t *c, const uint8_t *p, size_t n)
{
    while (n--) {
        c->b[c->len++ % 64] = *p++;
        if (c->len % 64 == 0) sha256_block(c, c->b);
    }
}

static void sha256_end(sha256_t *c, uint8_t out[32])
{
    uint64_t bits = c->len * 8;
    uint8_t pad = 0x80, len[8];
    int i;
    sha256_add(c, &pad, 1);
    pad = 0;
    while (c->len % 64 != 56) sha256_add(c, &pad, 1);
    for (i = 0; i < 8; i++) len[i] = (uint8_t)(bits >> (56 - 8 * i));
    sha256_add(c, len, 8);
    for (i = 0; i < 32; i++) out[i] = (uint8_t)(c->h[i / 4] >> (24 - 8 * (i % 4)));
}

/* ---- the Cryptui calls ---- */
int CryptUIWizDigitalSign(uint32_t dwFlags, void *hwndParent, const wchar16 *pwszWizardTitle,
                          const CRYPTUI_WIZ_DIGITAL_SIGN_INFO *info,
                          CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT **ppSignContext)
{
    CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT *ctx;
    uint8_t buf[65536];
    sha256_t sha;
    size_t n;
    char *path;
    FILE *f;
    (void)hwndParent; (void)pwszWizardTitle;

    if (ppSignContext) *ppSignContext = NULL;
    if (!(dwFlags & CRYPTUI_WIZ_NO_UI) || !info || info->dwSize != sizeof *info ||
        info->dwSubjectChoice != CRYPTUI_WIZ_DIGITAL_SIGN_SUBJECT_FILE || !info->pwszFileName ||
        info->dwSigningCertChoice != CRYPTUI_WIZ_DIGITAL_SIGN_CERT) {
        errno = ERROR_INVALID_PARAMETER;
        return 0;
    }
    path = win_path(u16_to_u8(info->pwszFileName));
    f = fopen(path, "rb");
    free(path);
    if (!f) {
        errno = errno == ENOTDIR ? ERROR_PATH_NOT_FOUND : errno == EACCES ? ERROR_ACCESS_DENIED : ERROR_FILE_NOT_FOUND;
        return 0;
    }
    sha256_init(&sha);
    while ((n = fread(buf, 1, sizeof buf, f)) > 0) sha256_add(&sha, buf, n);
    fclose(f);
    /* one block: the context, then the blob it points to */
    ctx = malloc(sizeof *ctx + 32);
    ctx->dwSize = sizeof *ctx;
    ctx->cbBlob = 32;
    ctx->pbBlob = (uint8_t *)(ctx + 1);
    sha256_end(&sha, ctx->pbBlob);
    if (ppSignContext) *ppSignContext = ctx;
    else free(ctx);
    return 1;
}

int CryptUIWizFreeDigitalSignContext(CRYPTUI_WIZ_DIGITAL_SIGN_CONTEXT *pSignContext)
{
    free(pSignContext);
    return 1;
}
