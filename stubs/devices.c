/* Stand-in for the tuner control libraries HVTT100.dll (WELLAREL-T100), HVTBT200.dll
   (WELLAREL-BT200) and the USB IR remote's USB_IR_Library.dll, which drive devices that are
   not to be had here. Built once per library name; each call is appended with its arguments
   to devices.log in the working folder. */
#include <stdio.h>

static int record(const char *call, const char *args)
{
    FILE *f = fopen("devices.log", "a");
    if (!f) return 0;
    fprintf(f, "%s %s\n", call, args);
    fclose(f);
    return 1;
}

static int record2(const char *call, int a, int b)
{
    char args[32];
    snprintf(args, sizeof args, "%d %d", a, b);
    return record(call, args);
}

int HVTT100_SetPower(int number, int power) { return record2("HVTT100_SetPower", number, power); }
int HVTT100_SetChannel(int number, int channel) { return record2("HVTT100_SetChannel", number, channel); }
int HVTBT200_SetPower(int number, int power) { return record2("HVTBT200_SetPower", number, power); }
int HVTBT200_SetChannel(int number, int channel) { return record2("HVTBT200_SetChannel", number, channel); }
int USB_IR_Send(const char *code) { return record("USB_IR_Send", code); }
