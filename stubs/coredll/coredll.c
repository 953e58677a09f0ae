/*
 * Stand-in for Windows CE's coredll.dll (a host that is not here): the calls ScanKeys' Win32
 * class declares. RegisterWindowMessage gives one id per name from 0xC000 up; CreateEvent,
 * OpenEvent and EventModify keep named events. Strings come as UTF-16, as on Windows CE. Each
 * call writes one trace line to stderr.
 */
#include <stdint.h>
#include <stdio.h>
#include <string.h>

#define MAX_NAMES 256
#define NAME_LENGTH 128

typedef uint16_t wchar16;

static char messages[MAX_NAMES][NAME_LENGTH];
static int message_count;

static struct { char name[NAME_LENGTH]; int manual_reset; int signalled; } events[MAX_NAMES];
static int event_count;

static void narrow(const wchar16 *text, char *out)
{
    int i = 0;

    for (; text && text[i] && i < NAME_LENGTH - 1; i++)
        out[i] = (char)text[i];
    out[i] = '\0';
}

static int find_event(const char *name)
{
    for (int i = 0; i < event_count; i++)
        if (strcmp(events[i].name, name) == 0)
            return i;
    return -1;
}

unsigned int RegisterWindowMessage(const wchar16 *text)
{
    char name[NAME_LENGTH];
    int i;

    narrow(text, name);
    for (i = 0; i < message_count && strcmp(messages[i], name) != 0; i++)
        ;
    if (i == message_count && message_count < MAX_NAMES)
        strcpy(messages[message_count++], name);
    fprintf(stderr, "coredll: RegisterWindowMessage %s = 0x%X\n", name, 0xC000 + i);
    return 0xC000 + i;
}

intptr_t CreateEvent(void *attributes, int manual_reset, int initial_state, const wchar16 *text)
{
    char name[NAME_LENGTH];
    int i;

    (void)attributes;
    narrow(text, name);
    i = find_event(name);
    if (i < 0 && event_count < MAX_NAMES) {
        i = event_count++;
        strcpy(events[i].name, name);
        events[i].manual_reset = manual_reset;
        events[i].signalled = initial_state;
    }
    fprintf(stderr, "coredll: CreateEvent %s = %d\n", name, i + 1);
    return i + 1;
}

intptr_t OpenEvent(unsigned int access, int inherit, const wchar16 *text)
{
    char name[NAME_LENGTH];
    int i;

    (void)access;
    (void)inherit;
    narrow(text, name);
    i = find_event(name);
    fprintf(stderr, "coredll: OpenEvent %s = %d\n", name, i + 1);
    return i + 1;
}

int EventModify(intptr_t handle, unsigned int function)
{
    enum { EVENT_PULSE = 1, EVENT_RESET = 2, EVENT_SET = 3 };

    fprintf(stderr, "coredll: EventModify %ld %u\n", (long)handle, function);
    if (handle < 1 || handle > event_count)
        return 0;
    events[handle - 1].signalled = (function == EVENT_SET);
    return 1;
}
