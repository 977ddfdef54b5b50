/*
 * Stand-in for TUSBSACC.DLL, the Windows driver DLL of the USB acceleration-sensor unit, which is
 * not to be had here. Built as libTUSBSACC.DLL.so beside UnitACC.exe, so that Mono's DllImport of
 * "TUSBSACC.DLL" finds it. It behaves as a set of units would, with no hardware:
 * - units 0-15; the connected ones are listed in TUSBSACC_IDS (for instance "0 1"), default "0 1";
 * - after Sampling_Start (or Sampling_Trigger for trigger type 0) samples accrue by wall-clock time
 *   at 48000000 / (M * 10^N) a second, up to the total length;
 * - each sample is a 50 Hz sine computed from its index, with an amplitude set by unit and range.
 * Return codes are those that DispDevErrorMsg names: 0 ok, 1 bad id, 3 already open, 6 not found,
 * 7 not open, 8 bad argument.
 */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define UNITS 16
#define FIFO_SIZE 1048576 /* samples the unit buffers before they are read */

enum { IDLE, WAITING, SAMPLING, STOPPED };

typedef struct {
    int open;
    double rate;           /* samples a second */
    uint8_t range, hpf;
    int state;
    double t0;             /* when sampling began */
    int32_t total;         /* samples to make */
    int32_t made;          /* samples made when last stopped */
    int32_t read;          /* samples handed out or dropped */
} unit_t;

static unit_t units[UNITS];

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec / 1e9;
}

static int connected(int id)
{
    const char *ids = getenv("TUSBSACC_IDS");
    char buf[256], *tok, *save;
    if (!ids)
        ids = "0 1";
    strncpy(buf, ids, sizeof buf - 1);
    buf[sizeof buf - 1] = 0;
    for (tok = strtok_r(buf, " ,", &save); tok; tok = strtok_r(NULL, " ,", &save))
        if (atoi(tok) == id)
            return 1;
    return 0;
}

/* 0 when the unit is open, else the error code */
static short check(short id)
{
    if (id < 0 || id >= UNITS)
        return 1;
    return units[id].open ? 0 : 7;
}

static int32_t made(unit_t *u)
{
    double n;
    if (u->state != SAMPLING)
        return u->state == STOPPED ? u->made : 0;
    n = floor((now() - u->t0) * u->rate);
    return n >= u->total ? u->total : (int32_t)n;
}

static void stop(unit_t *u)
{
    u->made = made(u);
    u->state = u->state == IDLE ? IDLE : STOPPED;
}

short Tusbs01acc_Device_Open(short id)
{
    if (id < 0 || id >= UNITS)
        return 1;
    if (!connected(id))
        return 6;
    if (units[id].open)
        return 3;
    memset(&units[id], 0, sizeof units[id]);
    units[id].open = 1;
    units[id].rate = 100000;
    return 0;
}

void Tusbs01acc_Device_Close(short id)
{
    if (check(id) == 0)
        units[id].open = 0;
}

short Tusbs01acc_Timer_Set(short id, uint8_t n, int32_t m)
{
    short err = check(id);
    if (err)
        return err;
    if (m < 1 || n > 4)
        return 8;
    units[id].rate = 48000000.0 / (m * pow(10, n));
    return 0;
}

short Tusbs01acc_Input_Set(short id, uint8_t hpf, uint8_t range)
{
    short err = check(id);
    if (err)
        return err;
    if (hpf > 2 || range > 2)
        return 8;
    units[id].hpf = hpf;
    units[id].range = range;
    return 0;
}

short Tusbs01acc_Sampling_Start(short id, uint8_t trtype, short level, int32_t prelen, int32_t totallen)
{
    unit_t *u;
    short err = check(id);
    (void)level;
    (void)prelen;
    if (err)
        return err;
    if (totallen < 1)
        return 8;
    u = &units[id];
    u->total = totallen;
    u->made = u->read = 0;
    u->state = trtype == 0 ? WAITING : SAMPLING;
    u->t0 = now();
    return 0;
}

short Tusbs01acc_Sampling_Trigger(short id)
{
    short err = check(id);
    if (err)
        return err;
    if (units[id].state == WAITING) {
        units[id].state = SAMPLING;
        units[id].t0 = now();
    }
    return 0;
}

short Tusbs01acc_Status_Read(short id, uint8_t *status, uint8_t *ovf, int32_t *leng)
{
    unit_t *u;
    int32_t n;
    short err = check(id);
    if (err)
        return err;
    u = &units[id];
    n = made(u);
    *status = u->state == WAITING ? 1 : (u->state == SAMPLING && n < u->total) ? 2 : 0;
    *ovf = 0;
    *leng = n - u->read;
    return 0;
}

short Tusbs01acc_Memory_Read(short id, int16_t *data, int32_t *leng)
{
    unit_t *u;
    int32_t i, n;
    double amp;
    short err = check(id);
    if (err)
        return err;
    u = &units[id];
    n = made(u) - u->read;
    if (*leng < n)
        n = *leng < 0 ? 0 : *leng;
    amp = 1500.0 * (id + 1 + u->range);
    for (i = 0; i < n; i++)
        data[i] = (int16_t)lround(amp * sin(2 * M_PI * 50 * (u->read + i) / u->rate));
    u->read += n;
    *leng = n;
    return 0;
}

short Tusbs01acc_Sampling_Stop(short id)
{
    short err = check(id);
    if (err)
        return err;
    stop(&units[id]);
    return 0;
}

short Tusbs01acc_Memory_Clear(short id)
{
    short err = check(id);
    if (err)
        return err;
    units[id].read = made(&units[id]);
    return 0;
}

short Tusbs01acc_FifoPeak(short id, uint8_t *peak)
{
    int64_t n;
    short err = check(id);
    if (err)
        return err;
    n = (int64_t)(made(&units[id]) - units[id].read) * 100 / FIFO_SIZE;
    *peak = (uint8_t)(n > 100 ? 100 : n);
    return 0;
}
