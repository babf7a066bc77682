/* Stand-in for J1939DIAG_UDS.dll, the vehicle adapter library of 002, 004, 005 and 009: the state
 * of the one simulated control unit, shared by uds.c and any unit-specific .c file beside it.
 *
 * The unit is read on Connect from the unit description file that the environment variable
 * J1939DIAG_UDS_UNIT names: a path (with a '/'), or a unit name looked up as
 * stubs/units/<name>.txt beside the folder that holds this library. One record per line, tokens
 * separated by blanks, '#' starts a comment. Numbers are hex unless said otherwise; a byte list
 * is hex bytes and "quoted text" (its ASCII bytes) in any mix.
 *
 *   did <id> <bytes>          data identifier: ReadDataByID, WriteDataByID; IOControl writes the
 *                             control bytes it is sent into the identifier it names
 *   fault <spn> <fmi> <status> [ext <bytes>] [freeze <bytes>]
 *                             SPN and FMI decimal. ReadAllFaults lists 4 bytes a fault (SPN low,
 *                             SPN middle, SPN high 3 bits << 5 | FMI, status), as many as
 *                             the buffer holds, and returns the unit's count.
 *                             ReadStatusOfDTC replies the 3 DTC bytes, status, ext (at most 8);
 *                             ReadFreezeFrame replies freeze (at most 98 bytes).
 *   pgn <pgn> <bytes>         RequestPGN reply for the J1939 parameter group
 *   dm <pgn> <bytes>          SendDMRequest reply for the requested PGN
 *   mem <word address> <bytes>   memory image, two bytes a word (Read/WriteMemoryByAddr);
 *                             writes are refused with -127 until security access is granted;
 *                             what is written stays when the same unit is read again (EEPROM)
 *   routine <request bytes> = <result bytes> [did <id> <bytes>]
 *                             RoutineControl: the request (control type, routine ID, options)
 *                             answers the result (at most 16 bytes) and may set an identifier;
 *                             several lines with one request answer in turn, the last one stays
 *   sessions <session> ...    the diagnostic sessions StartDiagSession accepts (default: all)
 *
 * Security access: RequestSecurityAccess4B gives a fresh seed, CalcPassword4Bytes computes the
 * key from the seed and the session, SendKey4B grants access when the key matches the seed given.
 * Entry points answer -1 when not connected or when the unit lacks what is asked.
 */
#ifndef UDS_H
#define UDS_H

#include <stdint.h>

#define UDS_MAX_BYTES 256
#define UDS_MAX_RECORDS 1024
#define UDS_MAX_FAULTS 64
#define UDS_MEM_WORDS 0x10000

enum uds_kind { UDS_DID, UDS_PGN, UDS_DM };

typedef struct {
    int kind;
    unsigned id;
    int len;
    uint8_t data[UDS_MAX_BYTES];
} uds_record;

typedef struct {
    unsigned spn;
    int fmi;
    uint8_t status;
    int extlen, frzlen;
    uint8_t ext[8], frz[98];
} uds_fault;

typedef struct {
    int reqlen, reslen, used;
    uint8_t req[16], res[16];
    int sets;            /* 1 when the routine sets the identifier below */
    uds_record set;
} uds_routine;

typedef struct {
    int connected, session, unlocked;
    uint32_t seed;
    int nrecords, nfaults, nroutines, nsessions;
    uds_record records[UDS_MAX_RECORDS];
    uds_fault faults[UDS_MAX_FAULTS];
    uds_routine routines[64];
    int sessions[16];
    uint8_t mem[UDS_MEM_WORDS * 2];
} uds_unit;

extern uds_unit uds;

/* The record of that kind and id, or NULL; uds_set creates it when missing. */
uds_record *uds_find(int kind, unsigned id);
uds_record *uds_set(int kind, unsigned id, const uint8_t *data, int len);
/* The 3 DTC bytes of a fault, and the fault those bytes name (or NULL). */
void uds_dtc_bytes(const uds_fault *f, uint8_t out[3]);
uds_fault *uds_fault_find(uint8_t b0, uint8_t b1, uint8_t b2);
/* The key the unit expects for a seed in a session (variant 0; 1 is the PABS calculation). */
uint32_t uds_key(uint32_t seed, int session, int variant);

/* Unit-specific behaviour: a .c file beside uds.c registers a hook (from a constructor). Every
 * entry point first runs the hooks with its own name and arguments (n: the length argument,
 * in and out: the buffers sent and filled, the same buffer where the call has one; id: the
 * identifier, memory word, PGN or DTC bytes (b0 | b1 << 8 | b2 << 16); arg: the remaining
 * argument); a hook returns UDS_PASS to leave the call to the generic behaviour, or the result. */
#define UDS_PASS (-1000000)
typedef long (*uds_hook)(const char *entry, int n, uint8_t *in, uint8_t *out, unsigned id, int arg);
void uds_add_hook(uds_hook hook);

#endif
