/*
 * Stand-in for HWServerLite.dll, the driver of the milling machine's FPGA I/O board (a device
 * that is not here). It holds a 64 KiB image of the board's byte registers: OutPort stores a
 * byte, InPort reads it back. Every call but InPort writes one line, its name and arguments, to
 * the file named by HWSERVERLITE_TRACE, or to stderr where that is unset.
 */
#include <stdarg.h>
#include <stdbool.h>
#include <stdio.h>
#include <stdlib.h>

static unsigned char registers[0x10000];

static void trace(const char *format, ...)
{
    const char *path = getenv("HWSERVERLITE_TRACE");
    FILE *out = (path && *path) ? fopen(path, "a") : stderr;
    va_list args;

    if (!out)
        return;
    va_start(args, format);
    vfprintf(out, format, args);
    va_end(args);
    fputc('\n', out);
    if (out == stderr)
        fflush(out);
    else
        fclose(out);
}

bool FPGA_Initialize(void) { trace("FPGA_Initialize"); return true; }
void WatchDogDisable(void) { trace("WatchDogDisable"); }

unsigned char InPort(int address) { return registers[address & 0xFFFF]; }

void OutPort(int address, int value)
{
    trace("OutPort %d %d", address, value);
    registers[address & 0xFFFF] = (unsigned char)value;
}

void AnalogOut(int channel, int value) { trace("AnalogOut %d %d", channel, value); }

void ServoXEnable(void) { trace("ServoXEnable"); }
void ServoYEnable(void) { trace("ServoYEnable"); }
void ServoZEnable(void) { trace("ServoZEnable"); }
void ServoXDisable(void) { trace("ServoXDisable"); }
void ServoYDisable(void) { trace("ServoYDisable"); }
void ServoZDisable(void) { trace("ServoZDisable"); }

int SetDiscreteOutput(int signal) { trace("SetDiscreteOutput %d", signal); return 0; }
int ClearDiscreteOutput(int signal) { trace("ClearDiscreteOutput %d", signal); return 0; }
