/* Stand-in for J1939Diag.dll, the adapter library through which 001 ECAS CAN2 Calibration
 * talks to the ECAS suspension control unit. Exports the entry points that
 * 001_ECASCAN2Calibration/src/modAPIWrapper.vb declares, with their argument order and types,
 * and simulates one unit. Its starting state is read on every Connect from the unit description
 * file named by the environment variable J1939DIAG_UNIT (stubs/units/ecas_can2.txt describes the
 * format). Returns >= 0 on success, else the negated code that ErrorCodeDescription names. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

enum { BAD_PARAMETER = -2, INI_ERROR = -3, INVALID_CONNECTION = -4, CONVERT_PASSWORD = -7,
       SUBFUNCTION_NOT_SUPPORTED = -0x12, WRONG_LENGTH = -0x13, CONDITIONS_NOT_CORRECT = -0x22,
       SEQUENCE_ERROR = -0x24, OUT_OF_RANGE = -0x31, ACCESS_DENIED = -0x33, INVALID_KEY = -0x35 };

#define NOT_FITTED 0xFFFF
#define MAX_RECORDS 32
#define MAX_READINGS 32
#define MAX_VALVES 16
#define MAX_DATA 64

typedef struct { char kind; unsigned char id; int len; unsigned char data[MAX_DATA]; } Record;
/* saved[0..2]: the levels stored by routines 2 (normal), 3 (upper) and 4 (lower). */
typedef struct { unsigned char id; int value, step, saved[3], has_saved[3]; } Reading;
typedef struct { int byte; unsigned char mask; int n; unsigned char ids[8]; } Valve;

static Record records[MAX_RECORDS];
static Reading readings[MAX_READINGS];
static Valve valves[MAX_VALVES];
static int nrecords, nreadings, nvalves;
static int charge_byte, charge_mask, level_min, level_max, level_min_diff, pressure_zero_max;
static int connected, session, access_granted, seed_mode;
static uint32_t seed;

/* Level sensors in the order of the routines' sensor bits (front left, front right, rear left,
 * rear right) and pressure sensors in the order of routine 0x10's failure codes 7 to 12. */
static const unsigned char level_ids[4] = { 0x17, 0x18, 0x19, 0x1A };
static const unsigned char pressure_ids[6] = { 0x09, 0x0A, 0x0B, 0x0C, 0x0D, 0x0E };

static Record *find_record(char kind, unsigned char id)
{
    for (int i = 0; i < nrecords; i++)
        if (records[i].kind == kind && records[i].id == id) return &records[i];
    return NULL;
}

static Reading *find_reading(unsigned char id)
{
    for (int i = 0; i < nreadings; i++)
        if (readings[i].id == id) return &readings[i];
    return NULL;
}

static int hex(const char *s) { return (int)strtol(s, NULL, 16); }
static int num(const char *s) { return (int)strtol(s, NULL, 0); }

static int load_unit(void)
{
    const char *path = getenv("J1939DIAG_UNIT");
    FILE *f = path ? fopen(path, "r") : NULL;
    char line[512], *tok[72];
    if (!f) return INI_ERROR;
    nrecords = nreadings = nvalves = 0;
    while (fgets(line, sizeof line, f)) {
        int n = 0;
        char *hash = strchr(line, '#');
        if (hash) *hash = 0;
        for (char *t = strtok(line, " \t\r\n"); t && n < 72; t = strtok(NULL, " \t\r\n")) tok[n++] = t;
        if (n == 0) continue;
        if ((!strcmp(tok[0], "ecuid") || !strcmp(tok[0], "loc")) && n >= 2 && nrecords < MAX_RECORDS) {
            Record *r = &records[nrecords++];
            r->kind = tok[0][0];
            r->id = (unsigned char)hex(tok[1]);
            for (r->len = 0; r->len < n - 2 && r->len < MAX_DATA; r->len++) r->data[r->len] = (unsigned char)hex(tok[2 + r->len]);
        } else if (!strcmp(tok[0], "io") && n >= 4 && nreadings < MAX_READINGS) {
            Reading *r = &readings[nreadings++];
            memset(r, 0, sizeof *r);
            r->id = (unsigned char)hex(tok[1]);
            r->value = num(tok[2]);
            r->step = num(tok[3]);
        } else if (!strcmp(tok[0], "valve") && n >= 4 && nvalves < MAX_VALVES) {
            Valve *v = &valves[nvalves++];
            v->byte = num(tok[1]);
            v->mask = (unsigned char)num(tok[2]);
            for (v->n = 0; v->n < n - 3 && v->n < 8; v->n++) v->ids[v->n] = (unsigned char)hex(tok[3 + v->n]);
        } else if (!strcmp(tok[0], "charge") && n >= 3) {
            charge_byte = num(tok[1]);
            charge_mask = num(tok[2]);
        } else if (!strcmp(tok[0], "level_range") && n >= 3) {
            level_min = num(tok[1]);
            level_max = num(tok[2]);
        } else if (!strcmp(tok[0], "level_min_diff") && n >= 2) {
            level_min_diff = num(tok[1]);
        } else if (!strcmp(tok[0], "pressure_zero_max") && n >= 2) {
            pressure_zero_max = num(tok[1]);
        }
    }
    fclose(f);
    return 0;
}

/* The unit's own seed-to-key rule; the same rule checks the key that SendKey2B receives. */
static uint32_t key_for(unsigned char diag_session, uint32_t s)
{
    uint32_t k = (s ^ ((uint32_t)diag_session << 8 | diag_session)) & 0xFFFF;
    k = ((k << 5) | (k >> 11)) & 0xFFFF;
    return (k * 0x9E37u + 0x01D3u) & 0xFFFF;
}

int Connect(int nLen, const char *sVendorName, int nSpeed, int nMode)
{
    int rc;
    (void)nMode;
    if (!sVendorName || nLen <= 0 || nSpeed != 250) return BAD_PARAMETER;
    if ((rc = load_unit()) < 0) return rc;
    srand((unsigned)time(NULL));
    connected = 1;
    session = 0x81;
    access_granted = seed_mode = 0;
    return 0;
}

int Disconnect(void)
{
    if (!connected) return INVALID_CONNECTION;
    connected = session = access_granted = seed_mode = 0;
    return 0;
}

static int read_record(char kind, int nLen, unsigned char *bytes, unsigned char addr)
{
    Record *r;
    if (!connected) return INVALID_CONNECTION;
    if (!(r = find_record(kind, addr))) return OUT_OF_RANGE;
    if (nLen <= 0) return WRONG_LENGTH;
    memset(bytes, 0, (size_t)nLen);
    memcpy(bytes, r->data, (size_t)(nLen < r->len ? nLen : r->len));
    return 0;
}

int ReadDataByLocID(int nLen, unsigned char *bytes, unsigned char Addr) { return read_record('l', nLen, bytes, Addr); }
int ReadDataByECUID(int nLen, unsigned char *bytes, unsigned char Addr) { return read_record('e', nLen, bytes, Addr); }

int WriteDataByLocID(int nLen, unsigned char Addr, const unsigned char *bytes)
{
    Record *r;
    if (!connected) return INVALID_CONNECTION;
    if (!access_granted) return ACCESS_DENIED;
    if (nLen <= 0 || nLen > MAX_DATA) return WRONG_LENGTH;
    if (!(r = find_record('l', Addr))) {
        if (nrecords == MAX_RECORDS) return OUT_OF_RANGE;
        r = &records[nrecords++];
        r->kind = 'l';
        r->id = Addr;
    }
    r->len = nLen;
    memcpy(r->data, bytes, (size_t)nLen);
    return 0;
}

/* A reading: two bytes, high byte first; NOT_FITTED where the unit has no such sensor. */
int ReadIOControlByLocalID(int nLen, unsigned char *bytes, unsigned char Addr)
{
    Reading *r;
    if (!connected) return INVALID_CONNECTION;
    if (!(r = find_reading(Addr))) return OUT_OF_RANGE;
    if (nLen < 2) return WRONG_LENGTH;
    bytes[0] = (unsigned char)(r->value >> 8);
    bytes[1] = (unsigned char)r->value;
    return 0;
}

/* Local ID 0x58: the valves whose bits are set open for byte 8 time units; with the charge bit
 * the readings behind them rise by their step per unit, without it they fall (vent). */
int IOControlByLocalID(int nLen, const unsigned char *bytes, unsigned char Addr, unsigned char SupportParameter)
{
    int moved[MAX_READINGS] = { 0 };
    int dir;
    if (!connected) return INVALID_CONNECTION;
    if (Addr != 0x58) return OUT_OF_RANGE;
    if (SupportParameter != 6) return SUBFUNCTION_NOT_SUPPORTED;
    if (nLen != 9) return WRONG_LENGTH;
    dir = (bytes[charge_byte] & charge_mask) ? 1 : -1;
    for (int i = 0; i < nvalves; i++) {
        if (!(bytes[valves[i].byte] & valves[i].mask)) continue;
        for (int j = 0; j < valves[i].n; j++) {
            Reading *r = find_reading(valves[i].ids[j]);
            if (!r || r->value == NOT_FITTED || moved[r - readings]) continue;
            moved[r - readings] = 1;
            r->value += dir * r->step * bytes[8];
            if (r->value < 0) r->value = 0;
            if (r->value > NOT_FITTED - 1) r->value = NOT_FITTED - 1;
        }
    }
    return 0;
}

/* Routines: 2, 3, 4 store the current levels as normal, upper, lower (failure 19 with two bits
 * per sensor in byte 1 when one lies outside the valid range); 5 checks that upper lies above
 * and lower below normal by the minimum difference on each axle (1: a level not saved,
 * 2/3: front upper/lower, 4/5: rear upper/lower); 0x10 checks that every pressure sensor reads
 * near zero (7 to 12: the first that does not). Byte 0 of the reply: 0 = pass, else the code. */
int StartRoutineByLocalID(int nLen, unsigned char *bytes, unsigned char Addr)
{
    int code = 0, bits = 0;
    if (!connected) return INVALID_CONNECTION;
    if (nLen < 1) return WRONG_LENGTH;
    if (Addr >= 2 && Addr <= 4) {
        for (int k = 0; k < 4; k++) {
            Reading *r = find_reading(level_ids[k]);
            if (!r || r->value == NOT_FITTED) continue;
            if (r->value < level_min || r->value > level_max) { code = 19; bits |= 1 << (2 * k); continue; }
            r->saved[Addr - 2] = r->value;
            r->has_saved[Addr - 2] = 1;
        }
    } else if (Addr == 5) {
        for (int k = 0; k < 4 && !code; k++) {
            Reading *r = find_reading(level_ids[k]);
            int axle = k / 2;
            if (!r || r->value == NOT_FITTED) continue;
            if (!r->has_saved[0] || !r->has_saved[1] || !r->has_saved[2]) code = 1;
            else if (r->saved[1] - r->saved[0] < level_min_diff) code = 2 + 2 * axle;
            else if (r->saved[0] - r->saved[2] < level_min_diff) code = 3 + 2 * axle;
        }
    } else if (Addr == 0x10) {
        for (int k = 0; k < 6 && !code; k++) {
            Reading *r = find_reading(pressure_ids[k]);
            if (r && r->value != NOT_FITTED && r->value > pressure_zero_max) code = 7 + k;
        }
    } else {
        return OUT_OF_RANGE;
    }
    memset(bytes, 0, (size_t)nLen);
    bytes[0] = (unsigned char)code;
    if (nLen > 1) bytes[1] = (unsigned char)bits;
    return 0;
}

/* Sessions 0x81 (default) and 0x85 (calibration); a new session drops security access. */
int StartDiagSession(unsigned char nMode)
{
    if (!connected) return INVALID_CONNECTION;
    if (nMode != 0x81 && nMode != 0x85) return SUBFUNCTION_NOT_SUPPORTED;
    session = nMode;
    access_granted = seed_mode = 0;
    return 0;
}

int RequestSecurityAccess2B(unsigned char nMode, uint32_t *pSeed)
{
    if (!connected) return INVALID_CONNECTION;
    if (session != 0x85) return CONDITIONS_NOT_CORRECT;
    if (nMode != 1 || !pSeed) return SUBFUNCTION_NOT_SUPPORTED;
    seed = 1 + (uint32_t)(rand() % 0xFFFE);
    seed_mode = nMode;
    *pSeed = seed;
    return 0;
}

int CalcPassword2Bytes(unsigned char nMode, uint32_t nSeed, uint32_t *pKey)
{
    if (!pKey || nSeed > 0xFFFF) return CONVERT_PASSWORD;
    *pKey = key_for(nMode, nSeed);
    return 0;
}

/* bytes: the requested mode + 1, then the key's high and low byte. One try per seed. */
int SendKey2B(short nLen, const unsigned char *bytes)
{
    int mode = seed_mode;
    if (!connected) return INVALID_CONNECTION;
    if (nLen != 3 || !bytes) return WRONG_LENGTH;
    if (!mode) return SEQUENCE_ERROR;
    seed_mode = 0;
    if (bytes[0] != mode + 1) return SUBFUNCTION_NOT_SUPPORTED;
    if ((uint32_t)(bytes[1] << 8 | bytes[2]) != key_for((unsigned char)session, seed)) return INVALID_KEY;
    access_granted = 1;
    return 0;
}

int TesterPresent(void)
{
    return connected ? 0 : INVALID_CONNECTION;
}
