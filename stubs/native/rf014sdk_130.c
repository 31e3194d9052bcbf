/* Stand-in for rf014sdk_130.dll, the SDK of the RF014 radio tester (src/RF014Sdk.vb, types in
 * src/RF014.vb). Exports only the entry points the program calls. It keeps the settings it is
 * given; what it measures comes from the bench file ($BENCH, default stubs/bench.txt), re-read on
 * every call that measures. Bench lines are key=value, # starts a comment. A key K may follow
 * other keys linearly: K.follows=a,b and K.per_step=x,y give K + x*a + y*b (a missing key is 0).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define RANGE_SPAN_DB 30 /* the input range reaches this far below its top */

enum { Success = 0, AlreadyOpened = -1, DeviceNotFound = -2, InvalidHandle = -100,
       InvalidArgument = -101, Cancelled = -103 };

#pragma pack(push, 4)
typedef struct {
    int System, Mode;
    double TxRfFrequency;
    int TxBurstState, RxRfOutMode;
    double RxRfOutFrequency, RxRfOutLevel;
    int RxBasebandDataType, PttState;
} RF014Settings;

typedef struct {
    double BatteryVoltage, Temperature, TxRfPower, TxRfFrequency, TxDeltaFrequency,
        OccupiedBandwidth, ObwLowerBandwidth, ObwUpperBandwidth, Evm, OriginOffset, FskError,
        DeviationPlusPeak, DeviationMinusPeak, DeviationPeakToPeak, DeviationRatio;
    int NoBurst, Reference, BatteryLow, BatteryOver, TemperatureOver, PllUnlock, QmodUnlock,
        TxRfPowerOver, TxRfFrequencyError, TxRangeUnder, TxRangeOver;
} RF014TxMonitor;

typedef struct {
    int Size;
    double TxRfPower, TxRfFrequency, FskError, DeviationPeakToPeak, Plus3SymbolDeviation,
        Plus1SymbolDeviation, Minus1SymbolDeviation, Minus3SymbolDeviation;
    int NoBurst, BatteryLow, BatteryOver, TemperatureOver, PllUnlock, QmodUnlock, TxRfPowerOver;
} RF014TxMonitorEx;

typedef struct {
    double BatteryVoltage, Temperature, RxAfLevel;
    int BerState, BerMeasurementCount, BerReceiveCount, BerErrorCount, BerPreviousReceiveCount,
        BerPreviousErrorCount, BerClockError, Reference, BatteryLow, BatteryOver, TemperatureOver,
        PllUnlock, QmodUnlock, TxRfPowerOver;
} RF014RxMonitor;

typedef struct { double UpperAcpr, LowerAcpr, UpperAclp, LowerAclp; } RF014TxAdjacentChannel;
typedef struct { double SecondRatio, ThirdRatio, SecondPower, ThirdPower; } RF014TxHarmonics;
#pragma pack(pop)

typedef int (*ProgressCallback)(double progress);
typedef void (*BasebandCallback)(double progress);

/* The one tester: open state, its settings, its input range and its custom baseband memory. */
static struct {
    int open;
    char serial[64];
    RF014Settings s;
    double rangeTop;
    char *baseband;
    long basebandSize;
} dev = { .rangeTop = 40 };

#include "bench.h"

static double get(const char *key) { return value(key, 0); }
static int alarm(const char *key) { return get(key) != 0; }

/* Transmit power at the tester's input; without a burst only the noise floor is seen. */
static double power(void) { return alarm("no_burst") ? get("no_burst_power_dbm") : get("tx_power_dbm"); }

/* Serial number i (0-based) of the bench's comma-separated serials list, or NULL. */
static const char *serialAt(int i, char *buf, size_t size)
{
    const char *t = text("serials"), *e;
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

static int countDevices(void)
{
    char buf[64];
    int n = 0;
    while (serialAt(n, buf, sizeof buf)) n++;
    return n;
}

#define CHECK_HANDLE(h) if ((h) != (void *)&dev || !dev.open) return InvalidHandle

int RF014_GetDeviceCount(int system, int *count)
{
    if (system < 0 || system > 4) return InvalidArgument;
    loadBench();
    *count = countDevices();
    return Success;
}

/* buffer is sized count * 16 by the caller; serials are written comma-separated. */
int RF014_GetSerialNumbers(int system, char *buffer, int count, int *actual)
{
    char buf[64];
    int i, used = 0;
    if (system < 0 || system > 4 || count < 0) return InvalidArgument;
    loadBench();
    buffer[0] = 0;
    for (i = 0; i < count && serialAt(i, buf, sizeof buf); i++) {
        if (used + (i > 0) + (int)strlen(buf) >= count * 16) break;
        used += sprintf(buffer + used, "%s%s", i ? "," : "", buf);
    }
    *actual = i;
    return Success;
}

int RF014_Open(int system, const char *serialNumber, void **handle)
{
    char buf[64];
    int i;
    if (system < 0 || system > 4 || !serialNumber) return InvalidArgument;
    if (dev.open) return AlreadyOpened;
    loadBench();
    for (i = 0; serialAt(i, buf, sizeof buf); i++)
        if (strcmp(buf, serialNumber) == 0) break;
    if (!serialAt(i, buf, sizeof buf)) return DeviceNotFound;
    memset(&dev.s, 0, sizeof dev.s);
    dev.s.System = system;
    snprintf(dev.serial, sizeof dev.serial, "%s", serialNumber);
    dev.open = 1;
    *handle = &dev;
    return Success;
}

int RF014_Close(void *handle)
{
    CHECK_HANDLE(handle);
    dev.open = 0;
    return Success;
}

int RF014_SetMode(void *handle, int mode)
{
    CHECK_HANDLE(handle);
    if (mode < 0 || mode > 1) return InvalidArgument;
    dev.s.Mode = mode;
    return Success;
}

int RF014_SetTxRfFrequency(void *handle, double frequency)
{
    CHECK_HANDLE(handle);
    dev.s.TxRfFrequency = frequency;
    return Success;
}

int RF014_SetRxRfOutMode(void *handle, int mode)
{
    CHECK_HANDLE(handle);
    if (mode < 0 || mode > 2) return InvalidArgument;
    dev.s.RxRfOutMode = mode;
    return Success;
}

int RF014_SetRxRfOutFrequency(void *handle, double frequency)
{
    CHECK_HANDLE(handle);
    dev.s.RxRfOutFrequency = frequency;
    return Success;
}

int RF014_SetRxRfOutLevel(void *handle, double level)
{
    CHECK_HANDLE(handle);
    dev.s.RxRfOutLevel = level;
    return Success;
}

int RF014_SetRxBasebandDataType(void *handle, int type)
{
    CHECK_HANDLE(handle);
    if (type < 0 || type > 9) return InvalidArgument;
    dev.s.RxBasebandDataType = type;
    return Success;
}

int RF014_GetTxMonitor(void *handle, RF014TxMonitor *m)
{
    double p, dev_pp;
    CHECK_HANDLE(handle);
    loadBench();
    p = power();
    dev_pp = get("deviation_pp_hz");
    memset(m, 0, sizeof *m);
    m->BatteryVoltage = get("battery_v");
    m->Temperature = get("temperature_c");
    m->TxRfPower = p;
    m->TxDeltaFrequency = get("tx_freq_error_hz");
    m->TxRfFrequency = dev.s.TxRfFrequency + m->TxDeltaFrequency;
    m->OccupiedBandwidth = get("obw_hz");
    m->ObwLowerBandwidth = m->OccupiedBandwidth / 2;
    m->ObwUpperBandwidth = m->OccupiedBandwidth / 2;
    m->Evm = get("evm_pct");
    m->OriginOffset = get("origin_offset_pct");
    m->FskError = get("fsk_error_pct");
    m->DeviationPlusPeak = dev_pp / 2;
    m->DeviationMinusPeak = -dev_pp / 2;
    m->DeviationPeakToPeak = dev_pp;
    m->DeviationRatio = get("deviation_ratio_pct");
    m->NoBurst = alarm("no_burst");
    m->Reference = alarm("reference_external");
    m->BatteryLow = alarm("battery_low");
    m->BatteryOver = alarm("battery_over");
    m->TemperatureOver = alarm("temperature_over");
    m->PllUnlock = alarm("pll_unlock");
    m->QmodUnlock = alarm("qmod_unlock");
    m->TxRfPowerOver = alarm("tx_power_over");
    m->TxRfFrequencyError = alarm("tx_freq_error_alarm");
    m->TxRangeOver = p > dev.rangeTop;
    m->TxRangeUnder = p < dev.rangeTop - RANGE_SPAN_DB;
    return Success;
}

/* A class passed by reference; Size (set by the caller) bounds what is written. */
int RF014_GetTxMonitorEx(void *handle, RF014TxMonitorEx *m)
{
    RF014TxMonitorEx x;
    CHECK_HANDLE(handle);
    if (!m || m->Size < (int)sizeof x) return InvalidArgument;
    loadBench();
    memset(&x, 0, sizeof x);
    x.Size = m->Size;
    x.TxRfPower = power();
    x.TxRfFrequency = dev.s.TxRfFrequency + get("tx_freq_error_hz");
    x.FskError = get("fsk_error_pct");
    x.DeviationPeakToPeak = get("deviation_pp_hz");
    x.Plus3SymbolDeviation = get("symbol_plus3_hz");
    x.Plus1SymbolDeviation = get("symbol_plus1_hz");
    x.Minus1SymbolDeviation = get("symbol_minus1_hz");
    x.Minus3SymbolDeviation = get("symbol_minus3_hz");
    x.NoBurst = alarm("no_burst");
    x.BatteryLow = alarm("battery_low");
    x.BatteryOver = alarm("battery_over");
    x.TemperatureOver = alarm("temperature_over");
    x.PllUnlock = alarm("pll_unlock");
    x.QmodUnlock = alarm("qmod_unlock");
    x.TxRfPowerOver = alarm("tx_power_over");
    memcpy(m, &x, sizeof x);
    return Success;
}

/* No BER measurement is ever started, so the BER part stays Idle with zero counts. */
int RF014_GetRxMonitor(void *handle, RF014RxMonitor *m)
{
    CHECK_HANDLE(handle);
    loadBench();
    memset(m, 0, sizeof *m);
    m->BatteryVoltage = get("battery_v");
    m->Temperature = get("temperature_c");
    m->RxAfLevel = get("rx_af_level_dbm");
    m->BerClockError = alarm("ber_clock_error");
    m->Reference = alarm("reference_external");
    m->BatteryLow = alarm("battery_low");
    m->BatteryOver = alarm("battery_over");
    m->TemperatureOver = alarm("temperature_over");
    m->PllUnlock = alarm("pll_unlock");
    m->QmodUnlock = alarm("qmod_unlock");
    m->TxRfPowerOver = alarm("tx_power_over");
    return Success;
}

/* Moves the input range so its top is the 10 dB step at or above the power now seen. */
int RF014_ExecuteAdjustRange(void *handle)
{
    double p;
    CHECK_HANDLE(handle);
    loadBench();
    p = power();
    dev.rangeTop = (int)(p / 10) * 10;
    if (dev.rangeTop < p) dev.rangeTop += 10;
    return Success;
}

static int progress(ProgressCallback callback)
{
    if (callback && (!callback(0) || !callback(100))) return Cancelled;
    return Success;
}

int RF014_ExecuteTxAdjacentChannel(void *handle, RF014TxAdjacentChannel *r, ProgressCallback callback)
{
    int st;
    CHECK_HANDLE(handle);
    if ((st = progress(callback)) != Success) return st;
    loadBench();
    r->UpperAcpr = get("acpr_upper_dbc");
    r->LowerAcpr = get("acpr_lower_dbc");
    r->UpperAclp = get("aclp_upper_dbc");
    r->LowerAclp = get("aclp_lower_dbc");
    return Success;
}

int RF014_ExecuteTxHarmonics(void *handle, RF014TxHarmonics *r, ProgressCallback callback)
{
    int st;
    CHECK_HANDLE(handle);
    if ((st = progress(callback)) != Success) return st;
    loadBench();
    r->SecondRatio = get("harmonic_second_dbc");
    r->ThirdRatio = get("harmonic_third_dbc");
    r->SecondPower = power() + r->SecondRatio;
    r->ThirdPower = power() + r->ThirdRatio;
    return Success;
}

/* Exist when the tester's custom baseband memory holds exactly the file at path. */
int RF014_CheckCustomBasebandData(void *handle, const char *path, int *state)
{
    long size;
    char *data;
    CHECK_HANDLE(handle);
    if (!path || !(data = readFile(path, &size))) return InvalidArgument;
    *state = dev.baseband && size == dev.basebandSize && memcmp(data, dev.baseband, size) == 0;
    free(data);
    return Success;
}

int RF014_WriteCustomBasebandData(void *handle, const char *path, BasebandCallback eraseCallback,
                                  BasebandCallback writeCallback, BasebandCallback verifyCallback)
{
    long size;
    char *data;
    int i;
    CHECK_HANDLE(handle);
    if (!path || !(data = readFile(path, &size))) return InvalidArgument;
    free(dev.baseband);
    dev.baseband = NULL;
    for (i = 0; i <= 100; i += 50) if (eraseCallback) eraseCallback(i);
    for (i = 0; i <= 100; i += 50) if (writeCallback) writeCallback(i);
    dev.baseband = data;
    dev.basebandSize = size;
    for (i = 0; i <= 100; i += 50) if (verifyCallback) verifyCallback(i);
    return Success;
}
