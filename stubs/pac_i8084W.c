/*
 * Stand-in for the I-8084W counter/frequency module and its driver pac_i8084W.dll.
 *
 * Neither the device nor its Windows CE driver is available here, so this small library takes
 * their place: Mono loads it as libpac_i8084W.so for every DllImport of "pac_i8084W.dll".
 * It keeps each slot's and channel's settings in memory for the process, and computes what it
 * reports from them and from a plain text file named by the environment variable I8084W_SIGNALS,
 * read anew at every read call. One line a channel:
 *
 *     slot channel pulses frequency level
 *
 * pulses is a whole number (may be negative or beyond 32 bits), frequency is in Hz (may have a
 * fraction), level is 0 or 1. Lines starting with '#' and channels not listed read as 0, and so
 * does everything when the variable or the file is missing.
 */
#include <stdio.h>
#include <stdlib.h>
#include <stdint.h>
#include <string.h>

#define SLOTS 8
#define CHANNELS 8

#define MODE_UP 3
#define DEFAULT_LPF_US 1
#define DEFAULT_FREQ_TIMEOUT 1000

#define STANDIN_LIB_VERSION 0x100
#define STANDIN_FIRMWARE_VERSION 0x100

typedef struct {
    int mode;
    int xor_register;
    int lpf_status;
    unsigned int lpf_us;
    int freq_mode;
    unsigned short freq_timeout;
    long long cleared_at; /* pulses at the last clear; the count is pulses less this */
} channel_t;

typedef struct {
    long long pulses;
    double frequency;
    int level;
} signal_t;

static channel_t channels[SLOTS][CHANNELS];

static void recover_defaults(int slot)
{
    for (int c = 0; c < CHANNELS; c++) {
        channel_t *ch = &channels[slot][c];
        ch->mode = MODE_UP;
        ch->xor_register = 0;
        ch->lpf_status = 0;
        ch->lpf_us = DEFAULT_LPF_US;
        ch->freq_mode = 0;
        ch->freq_timeout = DEFAULT_FREQ_TIMEOUT;
    }
}

/* Every slot holds the defaults from the moment the library is loaded. */
__attribute__((constructor)) static void load(void)
{
    for (int s = 0; s < SLOTS; s++)
        recover_defaults(s);
}

#define CHECK_SLOT(slot, fail) do { if ((slot) < 0 || (slot) >= SLOTS) return fail; } while (0)
#define CHECK(slot, channel, fail) do { CHECK_SLOT(slot, fail); if ((channel) < 0 || (channel) >= CHANNELS) return fail; } while (0)

/* Reads the signals file for one slot; every channel that it does not list stays 0. */
static void read_signals(int slot, signal_t out[CHANNELS])
{
    memset(out, 0, sizeof(signal_t) * CHANNELS);
    const char *path = getenv("I8084W_SIGNALS");
    FILE *f = path ? fopen(path, "r") : NULL;
    if (!f)
        return;
    char line[256];
    while (fgets(line, sizeof line, f)) {
        int s, c, level;
        long long pulses;
        double frequency;
        if (line[0] == '#')
            continue;
        if (sscanf(line, "%d %d %lld %lf %d", &s, &c, &pulses, &frequency, &level) != 5)
            continue;
        if (s != slot || c < 0 || c >= CHANNELS)
            continue;
        out[c].pulses = pulses;
        out[c].frequency = frequency;
        out[c].level = level ? 1 : 0;
    }
    fclose(f);
}

static signal_t signal_of(int slot, int channel)
{
    signal_t sig[CHANNELS];
    read_signals(slot, sig);
    return sig[channel];
}

static long long count_of(int slot, int channel)
{
    return signal_of(slot, channel).pulses - channels[slot][channel].cleared_at;
}

static int read_signed(int slot, int channel, int32_t *count, int32_t *overflow)
{
    CHECK(slot, channel, -1);
    long long n = count_of(slot, channel);
    *count = (int32_t)(uint32_t)n;
    *overflow = (n < INT32_MIN || n > INT32_MAX) ? 1 : 0;
    return 0;
}

int pac_i8084W_InitDriver(int slot)
{
    CHECK_SLOT(slot, -1);
    return 0;
}

int pac_i8084W_ClrAllCnt(int slot);

void pac_i8084W_RecoverDefaultSetting(int slot)
{
    CHECK_SLOT(slot, );
    recover_defaults(slot);
    pac_i8084W_ClrAllCnt(slot);
}

short pac_i8084W_GetFirmwareVersion(int slot, short *version)
{
    CHECK_SLOT(slot, -1);
    *version = STANDIN_FIRMWARE_VERSION;
    return 0;
}

int pac_i8084W_GetLibVersion(void)
{
    return STANDIN_LIB_VERSION;
}

void pac_i8084W_GetLibDate(char *date)
{
    snprintf(date, 64, "%s", __DATE__);
}

int pac_i8084W_SetChannelMode(int slot, int channel, int mode)
{
    CHECK(slot, channel, -1);
    channels[slot][channel].mode = mode;
    return 0;
}

int pac_i8084W_ReadChannelMode(int slot, int channel, int *mode)
{
    CHECK(slot, channel, -1);
    *mode = channels[slot][channel].mode;
    return 0;
}

int pac_i8084W_ReadCntABPhase(int slot, int channel, int32_t *count, int32_t *overflow)
{
    return read_signed(slot, channel, count, overflow);
}

int pac_i8084W_ReadCntPulseDir(int slot, int channel, int32_t *count, int32_t *overflow)
{
    return read_signed(slot, channel, count, overflow);
}

int pac_i8084W_ReadCntUpDown(int slot, int channel, int32_t *count, int32_t *overflow)
{
    return read_signed(slot, channel, count, overflow);
}

int pac_i8084W_ReadCntUp(int slot, int channel, uint32_t *count, uint32_t *overflow)
{
    CHECK(slot, channel, -1);
    long long n = count_of(slot, channel);
    *count = (uint32_t)n;
    *overflow = (n < 0 || n > (long long)UINT32_MAX) ? 1 : 0;
    return 0;
}

int pac_i8084W_ReadFreqInFloat(int slot, int channel, float *frequency)
{
    CHECK(slot, channel, -1);
    *frequency = (float)signal_of(slot, channel).frequency;
    return 0;
}

int pac_i8084W_ReadFreq(int slot, int channel, uint32_t *frequency)
{
    CHECK(slot, channel, -1);
    *frequency = (uint32_t)(signal_of(slot, channel).frequency + 0.5);
    return 0;
}

void pac_i8084W_ReadFreqMode(int slot, int channel, int *mode)
{
    CHECK(slot, channel, );
    *mode = channels[slot][channel].freq_mode;
}

void pac_i8084W_SetFreqMode(int slot, int channel, int mode)
{
    CHECK(slot, channel, );
    channels[slot][channel].freq_mode = mode;
}

unsigned short pac_i8084W_ReadFreqTimeoutValue(int slot, int channel)
{
    CHECK(slot, channel, (unsigned short)-1);
    return channels[slot][channel].freq_timeout;
}

void pac_i8084W_SetFreqTimeoutValue(int slot, int channel, unsigned short timeout)
{
    CHECK(slot, channel, );
    channels[slot][channel].freq_timeout = timeout;
}

int pac_i8084W_ReadLowPassFilterStatus(int slot, int channel, int *status)
{
    CHECK(slot, channel, -1);
    *status = channels[slot][channel].lpf_status;
    return 0;
}

int pac_i8084W_SetLowPassFilterStatus(int slot, int channel, int status)
{
    CHECK(slot, channel, -1);
    channels[slot][channel].lpf_status = status;
    return 0;
}

int pac_i8084W_ReadLowPassFilterUs(int slot, int channel, unsigned int *us)
{
    CHECK(slot, channel, -1);
    *us = channels[slot][channel].lpf_us;
    return 0;
}

int pac_i8084W_SetLowPassFilterUs(int slot, int channel, unsigned int us)
{
    CHECK(slot, channel, -1);
    channels[slot][channel].lpf_us = us;
    return 0;
}

int pac_i8084W_ReadXorRegister(int slot, int channel, int *xor_register)
{
    CHECK(slot, channel, -1);
    *xor_register = channels[slot][channel].xor_register;
    return 0;
}

int pac_i8084W_SetXorRegister(int slot, int channel, int xor_register)
{
    CHECK(slot, channel, -1);
    channels[slot][channel].xor_register = xor_register;
    return 0;
}

/* Bit i is channel i's level XOR its XOR register. */
int pac_i8084W_ReadDIXor(int slot, int *di)
{
    CHECK_SLOT(slot, -1);
    signal_t sig[CHANNELS];
    read_signals(slot, sig);
    int bits = 0;
    for (int c = 0; c < CHANNELS; c++)
        bits |= ((sig[c].level ^ channels[slot][c].xor_register) & 1) << c;
    *di = bits;
    return 0;
}

/* The file's levels are steady, so the low-pass filter passes them unchanged. */
int pac_i8084W_ReadDIXorLPF(int slot, int *di)
{
    return pac_i8084W_ReadDIXor(slot, di);
}

int pac_i8084W_ClrCnt(int slot, int channel)
{
    CHECK(slot, channel, -1);
    channels[slot][channel].cleared_at = signal_of(slot, channel).pulses;
    return 0;
}

int pac_i8084W_ClrAllCnt(int slot)
{
    CHECK_SLOT(slot, -1);
    signal_t sig[CHANNELS];
    read_signals(slot, sig);
    for (int c = 0; c < CHANNELS; c++)
        channels[slot][c].cleared_at = sig[c].pulses;
    return 0;
}
