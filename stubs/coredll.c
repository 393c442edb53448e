/* Stand-in for Windows CE CoreDll.dll, built as libCoreDll.so: KernelIoControl with
 * IOCTL_HAL_GET_DEVICEID only, for 公路计算程序's trial check (Search.ReturnPPCSerial).
 * Fills the OEM_DEVICE_ID layout (size, preset id offset/bytes, platform id offset/bytes, then
 * the bytes) from this machine's id, /etc/machine-id. A buffer that is too small gets the size
 * needed at [0] and error 122 (ERROR_INSUFFICIENT_BUFFER). */
#include <errno.h>
#include <stdio.h>
#include <string.h>

#define IOCTL_HAL_GET_DEVICEID 16842836
#define ID_BYTES 16

static void put32(unsigned char *p, int v) { memcpy(p, &v, 4); }

int KernelIoControl(int code, void *in, int inSize, unsigned char *out, int outSize, int *returned)
{
    unsigned char id[ID_BYTES] = {0};
    int need = 20 + ID_BYTES, i;
    unsigned int b;
    FILE *f;
    if (code != IOCTL_HAL_GET_DEVICEID) { errno = 50; return 0; }
    if (outSize < need) { put32(out, need); errno = 122; return 0; }
    f = fopen("/etc/machine-id", "r");
    for (i = 0; f && i < ID_BYTES && fscanf(f, "%2x", &b) == 1; i++) id[i] = (unsigned char)b;
    if (f) fclose(f);
    put32(out, need);
    put32(out + 4, 20);                   /* preset id */
    put32(out + 8, ID_BYTES / 2);
    put32(out + 12, 20 + ID_BYTES / 2);   /* platform id */
    put32(out + 16, ID_BYTES / 2);
    memcpy(out + 20, id, ID_BYTES);
    if (returned) *returned = need;
    return 1;
}
