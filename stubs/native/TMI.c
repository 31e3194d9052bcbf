/* Stand-in for TMI.dll, the control library of the Texio PW-A power supply (declarations in
 * src/Form1.DeclarationsAndDllImports.vb). Keeps the handle, output, channel voltages and current limits, display, preset
 * and remote state. The monitor reads back the set voltage; the current drawn comes from the bench
 * file ($BENCH, default stubs/bench.txt; key psu_current_a, which may follow other keys as
 * psu_current_a.follows / psu_current_a.per_step), capped by the current limit (then CC).
 * The output voltage (0 while off) goes to the bench key psu_voltage_v, where the radio stand-in
 * reads the voltage it is powered with.
 * Returns 0, or -1 for an unknown handle or channel.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CHANNELS 4

static struct {
    int open, remote, output, unit, ch, display, preset;
    double voltage[CHANNELS], current[CHANNELS];
} psu;

#include "bench.h"

/* Writes psu_voltage_v=<output voltage of the selected channel, 0 while off> to the bench file. */
static void publish(void)
{
    setBench("psu_voltage_v", psu.output ? psu.voltage[psu.ch > 0 ? psu.ch - 1 : 0] : 0);
}

#define ID 1
#define CHECK(id) if ((id) != ID || !psu.open) return -1; psu.remote = 1
#define CHECK_CH(ch) if ((ch) < 1 || (ch) > CHANNELS) return -1

int TMI_HandleOpen(const char *model, const char *address)
{
    if (!model || !address) return -1;
    psu.open = 1;
    return ID;
}

int TMI_HandleClose(int id)
{
    CHECK(id);
    psu.open = 0;
    return 0;
}

int TMI_MainOutput(int id, int onOff)
{
    CHECK(id);
    psu.output = onOff != 0;
    publish();
    return 0;
}

int TMI_OutputSel(int id, int unit, int ch)
{
    CHECK(id);
    CHECK_CH(ch);
    psu.unit = unit;
    psu.ch = ch;
    return 0;
}

int TMI_Display(int id, int mode)
{
    CHECK(id);
    psu.display = mode;
    return 0;
}

int TMI_Preset(int id, int preset)
{
    CHECK(id);
    psu.preset = preset;
    return 0;
}

int TMI_Current(int id, int unit, int ch, double current)
{
    CHECK(id);
    CHECK_CH(ch);
    psu.current[ch - 1] = current;
    return 0;
}

int TMI_Voltage(int id, int unit, int ch, double voltage)
{
    CHECK(id);
    CHECK_CH(ch);
    psu.voltage[ch - 1] = voltage;
    publish();
    return 0;
}

int TMI_RemoteLocal(int id)
{
    CHECK(id);
    psu.remote = 0;
    return 0;
}

/* cvcc: 0 constant voltage, 1 constant current (the draw reached the current limit). */
int TMI_MoniDataQ(int id, int ch, double *voltage, double *current, unsigned char *cvcc)
{
    double draw;
    CHECK(id);
    CHECK_CH(ch);
    loadBench();
    draw = psu.output ? value("psu_current_a", 0) : 0;
    *cvcc = psu.output && draw >= psu.current[ch - 1];
    *current = *cvcc ? psu.current[ch - 1] : draw;
    *voltage = psu.output ? psu.voltage[ch - 1] : 0;
    return 0;
}
