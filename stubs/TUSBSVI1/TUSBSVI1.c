/*
 * Stand-in for TUSBSVI1.DLL, the unit's Windows driver, which can't be had here. It is not the
 * driver: it lets the program's code run without a unit. Units listed in the environment
 * variable TUSBSVI1_UNITS (e.g. "0,1,2"; 0 to 3 when unset) count as connected. Each open unit
 * samples a 50 Hz sine wave of amplitude 3200 counts at the rate set by Timer_Set, as wall-clock
 * time passes. Return codes are those of Tusbs01vin1_GetErrMessage.
 */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define UNITS 16
#define OVFLEN 100000

typedef struct {
    int open;
    double rate;            /* samples per second */
    int status;             /* 0 stopped, 1 waiting for the trigger, 2 sampling */
    int ovf;
    int trtype;
    int16_t level;
    int32_t totallen;
    double t0;              /* time of Sampling_Start */
    int64_t scanned;        /* input samples already checked for the trigger */
    int32_t prelen;
    int64_t first;          /* input sample number of the first data sample */
    int64_t got;            /* data samples taken */
    int64_t read;           /* data samples read */
} unit_t;

static unit_t units[UNITS];

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec / 1e9;
}

static int16_t input(const unit_t *u, int64_t n)
{
    return (int16_t)lround(3200.0 * sin(2.0 * M_PI * 50.0 * (double)n / u->rate));
}

static int connected(int id)
{
    const char *list = getenv("TUSBSVI1_UNITS");
    char *end;
    if (list == NULL)
        return id >= 0 && id <= 3;
    while (*list) {
        long v = strtol(list, &end, 10);
        if (end == list) {
            list++;
            continue;
        }
        if (v == id)
            return 1;
        list = end;
    }
    return 0;
}

static int triggered(const unit_t *u, int64_t n)
{
    int16_t s = input(u, n), p = input(u, n - 1), l = u->level;
    switch (u->trtype) {
    case 1: return s >= l;
    case 2: return s <= l;
    case 3: return abs(s) >= abs(l);
    case 4: return p < l && s >= l;
    case 5: return p > l && s <= l;
    }
    return 0;
}

static int64_t avail(const unit_t *u)
{
    return (int64_t)((now() - u->t0) * u->rate);
}

/* Brings a running unit up to the present: finds the trigger, counts the data samples taken
   and stops the unit after TotalLen of them. A stopped unit keeps what it took. */
static void update(unit_t *u)
{
    int64_t n = avail(u), period;
    if (u->status == 0)
        return;
    if (u->status == 1 && u->trtype != 0) {
        /* the wave repeats, so one period before the present is enough to look at */
        period = (int64_t)(u->rate / 50.0) + 2;
        if (u->scanned < n - period)
            u->scanned = n - period;
        for (; u->scanned < n; u->scanned++) {
            if (triggered(u, u->scanned)) {
                u->status = 2;
                u->first = u->scanned - u->prelen;
                break;
            }
        }
    }
    if (u->status == 1)
        return;
    u->got = n - u->first;
    if (u->got >= u->totallen) {
        u->got = u->totallen;
        u->status = 0;
    }
    if (u->got - u->read > OVFLEN)
        u->ovf = 1;
}

static unit_t *unit(short id)
{
    if (id < 0 || id >= UNITS || !units[id].open)
        return NULL;
    return &units[id];
}

short Tusbs01vin1_Device_Open(short id)
{
    if (id < 0 || id >= UNITS)
        return 1;
    if (!connected(id))
        return 6;
    if (units[id].open)
        return 3;
    memset(&units[id], 0, sizeof(unit_t));
    units[id].open = 1;
    units[id].rate = 100000.0;
    return 0;
}

void Tusbs01vin1_Device_Close(short id)
{
    if (unit(id))
        units[id].open = 0;
}

short Tusbs01vin1_Timer_Set(short id, unsigned char ClockN, int32_t ClockM)
{
    unit_t *u = unit(id);
    if (!u)
        return 7;
    if (ClockM < 1)
        return 8;
    u->rate = 48000000.0 / (ClockM * pow(10.0, ClockN));
    return 0;
}

short Tusbs01vin1_Input_Set(short id, unsigned char Range)
{
    if (!unit(id))
        return 7;
    return Range > 2 ? 8 : 0;
}

short Tusbs01vin1_Sampling_Start(short id, unsigned char TrType, short Level, int32_t PreLen,
                                 int32_t TotalLen)
{
    unit_t *u = unit(id);
    if (!u)
        return 7;
    if (TrType > 5)
        return 8;
    u->status = 1;
    u->ovf = 0;
    u->trtype = TrType;
    u->level = Level;
    u->totallen = TotalLen;
    u->t0 = now();
    u->scanned = 1;
    u->prelen = PreLen;
    u->got = 0;
    u->read = 0;
    return 0;
}

short Tusbs01vin1_Sampling_Trigger(short id)
{
    unit_t *u = unit(id);
    if (!u)
        return 7;
    update(u);
    if (u->status == 1) {
        u->status = 2;
        u->first = avail(u) - u->prelen;
    }
    return 0;
}

short Tusbs01vin1_Sampling_Stop(short id)
{
    unit_t *u = unit(id);
    if (!u)
        return 7;
    update(u);
    u->status = 0;
    return 0;
}

short Tusbs01vin1_Status_Read(short id, unsigned char *status, unsigned char *ovf, int32_t *leng)
{
    unit_t *u = unit(id);
    if (!u)
        return 7;
    update(u);
    *status = (unsigned char)u->status;
    *ovf = (unsigned char)u->ovf;
    *leng = (int32_t)(u->got - u->read);
    return 0;
}

short Tusbs01vin1_Memory_Read(short id, int16_t *data, int32_t *leng)
{
    unit_t *u = unit(id);
    int64_t ready, i;
    if (!u)
        return 7;
    update(u);
    ready = u->got - u->read;
    if (ready > *leng)
        ready = *leng;
    for (i = 0; i < ready; i++)
        data[i] = input(u, u->first + u->read + i);
    u->read += ready;
    *leng = (int32_t)ready;
    return 0;
}
