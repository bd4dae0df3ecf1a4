/* Stand-in for inpout32.dll, the Windows library that reads the parallel port, and for the coin
   checker on its wires: built into libinpout32.so, which Mono finds through LD_LIBRARY_PATH.
   Inp32(address) returns the number written in the text file port<address> (port889 for the status
   register) in the current folder, and 127, the idle status, when there is no such file. */
#include <stdio.h>

short Inp32(short address)
{
    char name[32];
    int value = 127;
    FILE *f;

    snprintf(name, sizeof name, "port%d", address);
    if ((f = fopen(name, "r"))) {
        if (fscanf(f, "%d", &value) != 1) value = 127;
        fclose(f);
    }
    return (short)value;
}
