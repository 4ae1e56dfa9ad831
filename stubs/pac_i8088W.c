/*
 * Stand-in for pac_i8088W.dll, the native library of the I-8088W PWM output module.
 * The module is a device that can't be had here: this library keeps the state of its
 * eight channels in memory for slots 0-7, so the wrappers and the demo run without it.
 * It exports the entry points the wrappers declare; every call returns 0 on success.
 * Built into libpac_i8088W.so, which Mono loads for DllImport("pac_i8088W.dll").
 */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define BASE_CLOCK_HZ 1000000.0 /* the PWM counts are ticks of this clock */
#define SLOT_COUNT 8
#define CHANNEL_COUNT 8
#define FIRMWARE_VERSION 0x0103 /* shown in hex: "103" */
#define LIB_VERSION 0x1005      /* XYZp in hex: 1.0.0, normal release */
#define LIB_DATE "2026/12/16"
#define DEFAULT_FREQUENCY_HZ 1000.0
#define DEFAULT_DUTY_PERCENT 50.0

#define ERR_SLOT (-1)
#define ERR_CHANNEL (-2)
#define ERR_VALUE (-3)

enum { BURST_COUNT = 0, CONTINUOUS = 1 };
enum { TRIGGER_DISABLED = 0, TRIGGER_STOP = 2 };

typedef struct {
    uint32_t high, low; /* counts of the base clock */
    int mode;
    uint32_t burst;
    int running;
    double started; /* seconds, monotonic */
    int sync;
    int trigger;
} Channel;

static Channel channels[SLOT_COUNT][CHANNEL_COUNT];

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec / 1e9;
}

static int check(int slot, int channel)
{
    if (slot < 0 || slot >= SLOT_COUNT) return ERR_SLOT;
    if (channel < 0 || channel >= CHANNEL_COUNT) return ERR_CHANNEL;
    return 0;
}

static int set_counts(int slot, int channel, uint32_t high, uint32_t low)
{
    int err = check(slot, channel);
    if (err) return err;
    if ((uint64_t)high + low == 0) return ERR_VALUE;
    channels[slot][channel].high = high;
    channels[slot][channel].low = low;
    return 0;
}

static int set_duty(int slot, int channel, double frequency, double duty)
{
    if (!(frequency > 0) || !(duty >= 0 && duty <= 100)) return ERR_VALUE;
    double period = round(BASE_CLOCK_HZ / frequency);
    if (period > UINT32_MAX) return ERR_VALUE;
    double high = round(period * duty / 100);
    return set_counts(slot, channel, (uint32_t)high, (uint32_t)(period - high));
}

/* A burst runs only until its pulses have had time to run out. */
static int is_running(const Channel *c)
{
    if (!c->running) return 0;
    if (c->mode != BURST_COUNT) return 1;
    return now() - c->started < c->burst * ((double)c->high + c->low) / BASE_CLOCK_HZ;
}

static void start(Channel *c, double at)
{
    c->running = 1;
    c->started = at;
}

int pac_i8088W_Init(int slot)
{
    int err = check(slot, 0);
    if (err) return err;
    for (int i = 0; i < CHANNEL_COUNT; i++) {
        Channel *c = &channels[slot][i];
        memset(c, 0, sizeof *c);
        c->mode = CONTINUOUS;
        c->trigger = TRIGGER_DISABLED;
        set_duty(slot, i, DEFAULT_FREQUENCY_HZ, DEFAULT_DUTY_PERCENT);
    }
    return 0;
}

int pac_i8088W_SetPWMDuty(int slot, int channel, uint32_t frequency, uint32_t dutyCycle)
{
    return set_duty(slot, channel, frequency, dutyCycle);
}

int pac_i8088W_SetPWMDutyDeci(int slot, int channel, uint32_t frequencyX10, uint32_t dutyCycleX10)
{
    return set_duty(slot, channel, frequencyX10 / 10.0, dutyCycleX10 / 10.0);
}

int pac_i8088W_SetPWMDutyFloat(int slot, int channel, float frequency, float dutyCycle)
{
    return set_duty(slot, channel, frequency, dutyCycle);
}

int pac_i8088W_SetPWMDutyCount(int slot, int channel, uint32_t highCount, uint32_t lowCount)
{
    return set_counts(slot, channel, highCount, lowCount);
}

int pac_i8088W_GetRealPWMDutyDeci(int slot, int channel, uint32_t *frequencyX10, uint32_t *dutyCycleX10)
{
    int err = check(slot, channel);
    if (err) return err;
    const Channel *c = &channels[slot][channel];
    double period = (double)c->high + c->low;
    *frequencyX10 = period ? (uint32_t)round(BASE_CLOCK_HZ * 10 / period) : 0;
    *dutyCycleX10 = period ? (uint32_t)round(c->high * 1000.0 / period) : 0;
    return 0;
}

int pac_i8088W_SetPWMCountMode(int slot, int channel, int countMode)
{
    int err = check(slot, channel);
    if (err) return err;
    if (countMode != BURST_COUNT && countMode != CONTINUOUS) return ERR_VALUE;
    channels[slot][channel].mode = countMode;
    return 0;
}

int pac_i8088W_SetBurstCount(int slot, int channel, uint32_t burstCount)
{
    int err = check(slot, channel);
    if (err) return err;
    channels[slot][channel].burst = burstCount;
    return 0;
}

int pac_i8088W_PWMStart(int slot, int channel)
{
    int err = check(slot, channel);
    if (err) return err;
    start(&channels[slot][channel], now());
    return 0;
}

int pac_i8088W_PWMStop(int slot, int channel)
{
    int err = check(slot, channel);
    if (err) return err;
    channels[slot][channel].running = 0;
    return 0;
}

int pac_i8088W_SetSyncChannel(int slot, int channel, int enableBit)
{
    int err = check(slot, channel);
    if (err) return err;
    if (enableBit != 0 && enableBit != 1) return ERR_VALUE;
    channels[slot][channel].sync = enableBit;
    return 0;
}

int pac_i8088W_GetSyncChannel(int slot, int *synchronizedChannels)
{
    int err = check(slot, 0);
    if (err) return err;
    for (int i = 0; i < CHANNEL_COUNT; i++) synchronizedChannels[i] = channels[slot][i].sync;
    return 0;
}

int pac_i8088W_SyncStart(int slot)
{
    int err = check(slot, 0);
    if (err) return err;
    double at = now();
    for (int i = 0; i < CHANNEL_COUNT; i++)
        if (channels[slot][i].sync) start(&channels[slot][i], at);
    return 0;
}

int pac_i8088W_SyncStop(int slot)
{
    int err = check(slot, 0);
    if (err) return err;
    for (int i = 0; i < CHANNEL_COUNT; i++)
        if (channels[slot][i].sync) channels[slot][i].running = 0;
    return 0;
}

int pac_i8088W_SetHardwareTrigChannel(int slot, int channel, int triggerState)
{
    int err = check(slot, channel);
    if (err) return err;
    if (triggerState < TRIGGER_DISABLED || triggerState > TRIGGER_STOP) return ERR_VALUE;
    channels[slot][channel].trigger = triggerState;
    return 0;
}

int pac_i8088W_GetHardwareTrigChannel(int slot, int channel, int *triggerState)
{
    int err = check(slot, channel);
    if (err) return err;
    *triggerState = channels[slot][channel].trigger;
    return 0;
}

/* Fills a mask and one 0/1 per channel from the bits of value. */
static void spread(uint32_t value, uint32_t *mask, int *perChannel)
{
    *mask = value;
    for (int i = 0; i < CHANNEL_COUNT; i++) perChannel[i] = (value >> i) & 1;
}

int pac_i8088W_GetPWMActiveState(int slot, uint32_t *activeState, int *activeStateArray)
{
    int err = check(slot, 0);
    if (err) return err;
    uint32_t value = 0;
    for (int i = 0; i < CHANNEL_COUNT; i++)
        if (is_running(&channels[slot][i])) value |= 1u << i;
    spread(value, activeState, activeStateArray);
    return 0;
}

/* The digital inputs come from PAC_I8088W_DI, a hex mask, read at each call. */
int pac_i8088W_GetDI(int slot, uint32_t *diValue, int *diArray)
{
    int err = check(slot, 0);
    if (err) return err;
    const char *text = getenv("PAC_I8088W_DI");
    uint32_t value = text ? (uint32_t)strtoul(text, NULL, 16) : 0;
    spread(value & ((1u << CHANNEL_COUNT) - 1), diValue, diArray);
    return 0;
}

int pac_i8088W_GetFirmwareVersion(int slot)
{
    int err = check(slot, 0);
    return err ? err : FIRMWARE_VERSION;
}

int pac_i8088W_GetLibVersion(void)
{
    return LIB_VERSION;
}

/* The caller's buffer holds 64 bytes. */
int pac_i8088W_GetLibDate(char *libDate)
{
    strcpy(libDate, LIB_DATE);
    return 0;
}
