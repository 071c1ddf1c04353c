/* Stand-in for the IO-Warrior 24 and its iowkit library (a device with its driver, not rebuilt).
 * Built into libiowkit.so beside MC1Config.exe, it answers the calls that module iow declares.
 * The device is connected while the environment variable IOWKIT_DEVICE names an existing file.
 * Reports from the device are lines appended to that file, "pipe: hex bytes" (e.g. "0: 00 FF EF");
 * each is handed out once and in order per pipe. Reports to the device are appended to <file>.out. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static int handle_open = 0;
static long consumed[2];
static char opened_path[4096];

static const char *device_file(void) { return getenv("IOWKIT_DEVICE"); }

int IowKitOpenDevice(void)
{
    const char *path = device_file();
    FILE *f = path ? fopen(path, "r") : NULL;
    if (!f) return 0;
    fclose(f);
    if (strcmp(opened_path, path) != 0) { /* another device file: its reports start unread */
        snprintf(opened_path, sizeof opened_path, "%s", path);
        consumed[0] = consumed[1] = 0;
    }
    handle_open = 1;
    return 1;
}

void IowKitCloseDevice(int handle) { if (handle == 1) handle_open = 0; }
int IowKitGetNumDevs(void) { return handle_open; }
int IowKitGetDeviceHandle(int numDevice) { return (handle_open && numDevice == 1) ? 1 : 0; }
int IowKitGetProductId(int handle) { return (handle_open && handle == 1) ? 0x1501 : 0; }
int IowKitGetRevision(int handle) { return (handle_open && handle == 1) ? 0x1021 : 0; }

int IowKitGetSerialNumber(int handle, unsigned char *serial)
{
    const char *text = "0000A1B2";
    int i;
    if (!(handle_open && handle == 1)) return 0;
    for (i = 0; i <= 8; i++) { serial[2 * i] = (unsigned char)text[i]; serial[2 * i + 1] = 0; }
    return 1;
}

int IowKitWrite(int handle, int numPipe, unsigned char *buffer, int length)
{
    char path[4096];
    FILE *f;
    int i;
    if (!(handle_open && handle == 1)) return 0;
    snprintf(path, sizeof path, "%s.out", device_file());
    if (!(f = fopen(path, "a"))) return 0;
    fprintf(f, "%d:", numPipe);
    for (i = 0; i < length; i++) fprintf(f, " %02X", buffer[i]);
    fprintf(f, "\n");
    fclose(f);
    return length;
}

int IowKitReadNonBlocking(int handle, int numPipe, unsigned char *buffer, int length)
{
    char line[1024];
    long seen = 0;
    int result = 0;
    FILE *f;
    if (!(handle_open && handle == 1) || numPipe < 0 || numPipe > 1) return 0;
    if (!(f = fopen(device_file(), "r"))) return 0;
    while (fgets(line, sizeof line, f)) {
        char *p, *end;
        int n = 0;
        if (!strchr(line, '\n') || strtol(line, &p, 10) != numPipe || p == line || *p != ':') continue;
        if (seen++ < consumed[numPipe]) continue;
        for (p++; n < length; p = end) {
            long value = strtol(p, &end, 16);
            if (end == p) break;
            buffer[n++] = (unsigned char)value;
        }
        consumed[numPipe]++;
        result = n;
        break;
    }
    fclose(f);
    return result;
}
