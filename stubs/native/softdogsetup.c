/* Stand-in for the Windows DLL SoftDogSetup.dll (USB licence dongle driver setup), for running
 * under Mono on Linux. Holds the two calls FrmLicense_Type makes, InstDriver and UninstallDriver.
 * A dongle is a device and none is present here, so both report failure (non-zero) and the
 * program shows its driver error; nothing here ever reports a dongle or passes a licence check. */

#define SOFTDOG_NO_DEVICE 55 /* Win32 ERROR_DEV_NOT_EXIST: the device is not there */

int InstDriver(int a)
{
    (void)a;
    return SOFTDOG_NO_DEVICE;
}

int UninstallDriver(int a)
{
    (void)a;
    return SOFTDOG_NO_DEVICE;
}
