/* Stand-in for the Pocket PC's system library Coredll.dll, which this machine lacks: KernelIoControl
   alone. The device is not reset; the control code it was asked for is printed instead. */
#include <stdio.h>

int KernelIoControl(int dwIoControlCode, void *lpInBuf, int nInBufSize, void *lpOutBuf, int nOutBufSize,
                    int *lpBytesReturned)
{
    printf("KernelIoControl 0x%08X\n", (unsigned int)dwIoControlCode);
    fflush(stdout);
    return 1;
}
