/* Stand-in for rf007sdk.dll, the SDK of the RF007 FM/AM radio tester (src/RF007Sdk.vb, types in
 * src/RF007.vb). Exports only the entry points the program calls. It keeps the FM and AM settings
 * it is given; the receiver sensitivity it measures comes from the bench file ($BENCH, default
 * stubs/bench.txt), re-read on every measurement; its FM output goes to the bench keys rf007.*, where
 * the radio stand-in reads what it receives. Bench lines are key=value, # starts a comment;
 * K.follows=a,b with K.per_step=x,y gives K + x*a + y*b (a missing key is 0).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

enum { Success = 0, AlreadyOpened = -1, DeviceNotFound = -2, InvalidHandle = -100,
       InvalidArgument = -101, Cancelled = -103 };

#pragma pack(push, 4)
typedef struct {
    int Size, Mode;
    double TxRfFrequency;
    int TxAfGenMode;
    double TxAfGenFrequency, TxAfGenLevel;
    int TxAfFilter, RxRfOutMode;
    double RxRfOutFrequency, RxRfOutLevel;
    int RxAfGenMode;
    double RxAfGenFrequency, RxAfGenDeviation;
    int RxToneGenState;
    double RxToneGenFrequency, RxToneGenDeviation;
    int RxAfFilter, AfCounterLpfState, PttState, RxDcsGenState, RxDcsGenCode;
    double RxDcsGenDeviation;
    int RxDcsGenInvert;
} RF007SettingsEx;

typedef struct {
    int Size, RxRfOutMode;
    double RxRfOutFrequency, RxRfOutLevel;
    int RxAfGenMode;
    double RxAfGenFrequency, RxAfGenDepth;
    int RxAfFilter;
} RF007AMSettingsEx;
#pragma pack(pop)

typedef int (*ProgressCallback)(double progress);

/* The one tester: open state and its FM and AM settings (Size fields unused here). */
static struct {
    int open;
    RF007SettingsEx fm;
    RF007AMSettingsEx am;
} dev;

#include "bench.h"

/* Serial number i (0-based) of the bench's comma-separated rf007_serials list, or NULL. */
static const char *serialAt(int i, char *buf, size_t size)
{
    const char *t = text("rf007_serials"), *e;
    while (t && i--) t = (t = strchr(t, ',')) ? t + 1 : NULL;
    if (!t) return NULL;
    while (*t == ' ') t++;
    e = strchr(t, ',');
    if (!e) e = t + strlen(t);
    while (e > t && e[-1] == ' ') e--;
    if (e == t) return NULL;
    snprintf(buf, size, "%.*s", (int)(e - t), t);
    return buf;
}

#define CHECK_HANDLE(h) if ((h) != (void *)&dev || !dev.open) return InvalidHandle

int RF007_GetDeviceCount(int *count)
{
    char buf[64];
    loadBench();
    for (*count = 0; serialAt(*count, buf, sizeof buf); ++*count) ;
    return Success;
}

/* buffer is sized count * 16 by the caller; serials are written comma-separated. */
int RF007_GetSerialNumbers(char *buffer, int count, int *actual)
{
    char buf[64];
    int i, used = 0;
    if (count < 0) return InvalidArgument;
    loadBench();
    buffer[0] = 0;
    for (i = 0; i < count && serialAt(i, buf, sizeof buf); i++) {
        if (used + (i > 0) + (int)strlen(buf) >= count * 16) break;
        used += sprintf(buffer + used, "%s%s", i ? "," : "", buf);
    }
    *actual = i;
    return Success;
}

int RF007_Open(const char *serialNumber, void **handle)
{
    char buf[64];
    int i;
    if (!serialNumber) return InvalidArgument;
    if (dev.open) return AlreadyOpened;
    loadBench();
    for (i = 0; serialAt(i, buf, sizeof buf) && strcmp(buf, serialNumber); i++) ;
    if (!serialAt(i, buf, sizeof buf)) return DeviceNotFound;
    dev.open = 1;
    *handle = &dev;
    return Success;
}

int RF007_Close(void *handle)
{
    CHECK_HANDLE(handle);
    dev.open = 0;
    return Success;
}

int RF007_GetSettingsEx(void *handle, RF007SettingsEx *settings)
{
    CHECK_HANDLE(handle);
    if (settings->Size != (int)sizeof *settings) return InvalidArgument;
    *settings = dev.fm;
    settings->Size = sizeof *settings;
    return Success;
}

int RF007_SetSettingsEx(void *handle, const RF007SettingsEx *settings)
{
    CHECK_HANDLE(handle);
    if (settings->Size != (int)sizeof *settings) return InvalidArgument;
    dev.fm = *settings;
    /* What the radio stand-in receives: the training signal (the tone on the modulated carrier)
     * and its level. */
    setBench("rf007.training", settings->RxRfOutMode == 2 && settings->RxToneGenState == 1);
    setBench("rf007.level_dbm", settings->RxRfOutLevel);
    return Success;
}

int RF007AM_GetSettingsEx(void *handle, RF007AMSettingsEx *settings)
{
    CHECK_HANDLE(handle);
    if (settings->Size != (int)sizeof *settings) return InvalidArgument;
    *settings = dev.am;
    settings->Size = sizeof *settings;
    return Success;
}

int RF007AM_SetSettingsEx(void *handle, const RF007AMSettingsEx *settings)
{
    CHECK_HANDLE(handle);
    if (settings->Size != (int)sizeof *settings) return InvalidArgument;
    dev.am = *settings;
    return Success;
}

/* The output level at which the radio reaches the target SINAD; the output is left there. */
static int sensitivity(const char *key, double *level, double *result, ProgressCallback callback)
{
    if (callback && (!callback(0) || !callback(100))) return Cancelled;
    loadBench();
    *level = *result = value(key, 0);
    return Success;
}

int RF007_ExecuteRxSensitivity(void *handle, double target, double *result, ProgressCallback callback)
{
    CHECK_HANDLE(handle);
    return sensitivity("rf007_sensitivity_dbm", &dev.fm.RxRfOutLevel, result, callback);
}

int RF007AM_ExecuteRxSensitivity(void *handle, double target, double *result, ProgressCallback callback)
{
    CHECK_HANDLE(handle);
    return sensitivity("rf007_am_sensitivity_dbm", &dev.am.RxRfOutLevel, result, callback);
}
