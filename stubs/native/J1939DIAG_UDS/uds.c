/* Stand-in for J1939DIAG_UDS.dll, the vehicle adapter library of 002, 004, 005 and 009: exports
 * the entry points their DLLFunctions module declares and answers them from one simulated control
 * unit, read from a unit description file. The file format and the state are in uds.h. */
#define _GNU_SOURCE
#include "uds.h"
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

uds_unit uds;
static uds_hook hooks[16];
static int nhooks;

void uds_add_hook(uds_hook hook) { if (nhooks < 16) hooks[nhooks++] = hook; }

#define HOOK(entry, n, in, out, id, arg) \
    for (int h_ = 0; h_ < nhooks; h_++) { \
        long r_ = hooks[h_](entry, n, in, out, id, arg); \
        if (r_ != UDS_PASS) return r_; \
    }
#define CONNECTED() if (!uds.connected) return -1

uds_record *uds_find(int kind, unsigned id)
{
    for (int i = 0; i < uds.nrecords; i++)
        if (uds.records[i].kind == kind && uds.records[i].id == id) return &uds.records[i];
    return NULL;
}

uds_record *uds_set(int kind, unsigned id, const uint8_t *data, int len)
{
    uds_record *r = uds_find(kind, id);
    if (!r) {
        if (uds.nrecords == UDS_MAX_RECORDS) return NULL;
        r = &uds.records[uds.nrecords++];
        r->kind = kind;
        r->id = id;
    }
    r->len = len > UDS_MAX_BYTES ? UDS_MAX_BYTES : len;
    memcpy(r->data, data, r->len);
    return r;
}

void uds_dtc_bytes(const uds_fault *f, uint8_t out[3])
{
    out[0] = f->spn & 0xFF;
    out[1] = (f->spn >> 8) & 0xFF;
    out[2] = (uint8_t)(((f->spn >> 16) & 7) << 5 | (f->fmi & 0x1F));
}

uds_fault *uds_fault_find(uint8_t b0, uint8_t b1, uint8_t b2)
{
    uint8_t d[3];
    for (int i = 0; i < uds.nfaults; i++) {
        uds_dtc_bytes(&uds.faults[i], d);
        if (d[0] == b0 && d[1] == b1 && d[2] == b2) return &uds.faults[i];
    }
    return NULL;
}

uint32_t uds_key(uint32_t seed, int session, int variant)
{
    uint32_t k = seed ^ (0x9E3779B9u * (uint32_t)(session * 2 + variant + 1));
    for (int i = 0; i < 8; i++)
        k = ((k << (7 + variant)) | (k >> (25 - variant))) ^ (k * 0x2C1B3C6Du + (uint32_t)i);
    return k;
}

/* ---- unit description file ---- */

static int tokenize(char *line, char **tok, int max)
{
    int n = 0;
    char *p = line;
    while (n < max) {
        while (*p == ' ' || *p == '\t' || *p == '\r' || *p == '\n') p++;
        if (!*p || *p == '#') break;
        tok[n++] = p;
        if (*p == '"') {
            char *q = strchr(p + 1, '"');
            p = q ? q + 1 : p + strlen(p);
        } else
            while (*p && *p != ' ' && *p != '\t' && *p != '\r' && *p != '\n') p++;
        if (*p) *p++ = 0;
    }
    return n;
}

/* Reads a byte list from tok[*i] up to a keyword; returns the count stored (at most max). */
static int parse_bytes(char **tok, int ntok, int *i, uint8_t *out, int max)
{
    int n = 0;
    for (; *i < ntok; (*i)++) {
        char *t = tok[*i];
        if (!strcmp(t, "ext") || !strcmp(t, "freeze") || !strcmp(t, "=") || !strcmp(t, "did")) break;
        if (*t == '"') {
            for (t++; *t && *t != '"'; t++) if (n < max) out[n++] = (uint8_t)*t;
        } else if (n < max)
            out[n++] = (uint8_t)strtoul(t, NULL, 16);
    }
    return n;
}

static const char *unit_path(char *buf, size_t size)
{
    const char *unit = getenv("J1939DIAG_UDS_UNIT");
    Dl_info info;
    if (!unit || !*unit) return NULL;
    if (strchr(unit, '/')) return unit;
    if (!dladdr((void *)&uds, &info) || !info.dli_fname) return NULL;
    snprintf(buf, size, "%s", info.dli_fname);
    char *slash = strrchr(buf, '/');
    if (slash) *slash = 0; else snprintf(buf, size, ".");
    size_t used = strlen(buf);
    snprintf(buf + used, size - used, "/../units/%s.txt", unit);
    return buf;
}

/* The memory is the unit's EEPROM: reloading the same unit keeps what was written into it. */
static char loaded_path[4096];
static uint8_t kept_mem[sizeof uds.mem];

static int load_unit(void)
{
    char pathbuf[4096], line[8192], *tok[1024];
    const char *path = unit_path(pathbuf, sizeof pathbuf);
    FILE *f = path ? fopen(path, "r") : NULL;
    uint8_t bytes[UDS_MAX_BYTES];
    if (!f) return -1;
    int same_unit = !strcmp(path, loaded_path);
    if (same_unit) memcpy(kept_mem, uds.mem, sizeof kept_mem);
    memset(&uds, 0, sizeof uds);
    while (fgets(line, sizeof line, f)) {
        int n = tokenize(line, tok, 1024), i = 2, len;
        if (n < 2) continue;
        unsigned id = (unsigned)strtoul(tok[1], NULL, 16);
        if (!strcmp(tok[0], "did") || !strcmp(tok[0], "pgn") || !strcmp(tok[0], "dm")) {
            len = parse_bytes(tok, n, &i, bytes, UDS_MAX_BYTES);
            uds_set(tok[0][0] == 'd' ? (tok[0][1] == 'i' ? UDS_DID : UDS_DM) : UDS_PGN, id, bytes, len);
        } else if (!strcmp(tok[0], "mem")) {
            len = parse_bytes(tok, n, &i, bytes, UDS_MAX_BYTES);
            if (id * 2 + len <= sizeof uds.mem) memcpy(uds.mem + id * 2, bytes, len);
        } else if (!strcmp(tok[0], "sessions")) {
            for (i = 1; i < n && uds.nsessions < 16; i++)
                uds.sessions[uds.nsessions++] = (int)strtoul(tok[i], NULL, 16);
        } else if (!strcmp(tok[0], "fault") && n >= 4 && uds.nfaults < UDS_MAX_FAULTS) {
            uds_fault *flt = &uds.faults[uds.nfaults++];
            flt->spn = (unsigned)strtoul(tok[1], NULL, 10);
            flt->fmi = (int)strtol(tok[2], NULL, 10);
            flt->status = (uint8_t)strtoul(tok[3], NULL, 16);
            for (i = 4; i < n;) {
                if (!strcmp(tok[i], "ext")) { i++; flt->extlen = parse_bytes(tok, n, &i, flt->ext, 8); }
                else if (!strcmp(tok[i], "freeze")) { i++; flt->frzlen = parse_bytes(tok, n, &i, flt->frz, 98); }
                else i++;
            }
        } else if (!strcmp(tok[0], "routine") && uds.nroutines < 64) {
            uds_routine *r = &uds.routines[uds.nroutines++];
            i = 1;
            r->reqlen = parse_bytes(tok, n, &i, r->req, 16);
            if (i < n && !strcmp(tok[i], "=")) { i++; r->reslen = parse_bytes(tok, n, &i, r->res, 16); }
            if (i + 1 < n && !strcmp(tok[i], "did")) {
                r->sets = 1;
                r->set.kind = UDS_DID;
                r->set.id = (unsigned)strtoul(tok[i + 1], NULL, 16);
                i += 2;
                r->set.len = parse_bytes(tok, n, &i, r->set.data, UDS_MAX_BYTES);
            }
        }
    }
    fclose(f);
    if (same_unit) memcpy(uds.mem, kept_mem, sizeof uds.mem);
    snprintf(loaded_path, sizeof loaded_path, "%s", path);
    return 0;
}

/* ---- entry points ---- */

int Connect(int nLen, const char *sVendorName, int nSpeed, int nMode)
{
    HOOK("Connect", nLen, NULL, NULL, (unsigned)nSpeed, nMode);
    if (!sVendorName || !*sVendorName || load_unit() < 0) return -1;
    uds.connected = 1;
    uds.session = 1;
    return nSpeed;   /* the connection speed (kbit/s), which 004 shows as "250k Baud" */
}

int Disconnect(void)
{
    HOOK("Disconnect", 0, NULL, NULL, 0, 0);
    uds.connected = 0;
    uds.unlocked = 0;
    return 0;
}

int PreConnect(const char *ChallengeCode)
{
    return ChallengeCode && *ChallengeCode;
}

int64_t StartDiagSession(uint8_t bSessionType)
{
    HOOK("StartDiagSession", 0, NULL, NULL, bSessionType, 0);
    CONNECTED();
    int ok = uds.nsessions == 0;
    for (int i = 0; i < uds.nsessions; i++) ok |= uds.sessions[i] == bSessionType;
    if (!ok) return -1;
    uds.session = bSessionType;
    return 0x50;
}

int64_t TesterPresent(void)
{
    HOOK("TesterPresent", 0, NULL, NULL, 0, 0);
    CONNECTED();
    return 0x7E;
}

int ReadDataByID(int nLen, uint8_t *bytes, uint8_t AddrHOB, uint8_t AddrLOB)
{
    unsigned id = (unsigned)AddrHOB << 8 | AddrLOB;
    HOOK("ReadDataByID", nLen, bytes, bytes, id, 0);
    CONNECTED();
    uds_record *r = uds_find(UDS_DID, id);
    if (!r) return -1;
    for (int i = 0; i < nLen; i++) bytes[i] = i < r->len ? r->data[i] : 0;
    return r->len;
}

int WriteDataByID(int nLen, uint8_t *bytes, uint8_t AddrHOB, uint8_t AddrLOB)
{
    unsigned id = (unsigned)AddrHOB << 8 | AddrLOB;
    HOOK("WriteDataByID", nLen, bytes, bytes, id, 0);
    CONNECTED();
    if (!uds_find(UDS_DID, id)) return -1;
    uds_set(UDS_DID, id, bytes, nLen);
    return nLen;
}

int IOControl(int nLen, uint8_t *bytes, uint8_t IDHigh, uint8_t IDLow, uint8_t bControl)
{
    unsigned id = (unsigned)IDHigh << 8 | IDLow;
    HOOK("IOControl", nLen, bytes, bytes, id, bControl);
    CONNECTED();
    return uds_set(UDS_DID, id, bytes, nLen) ? nLen : -1;
}

int RoutineControl(int nLen, uint8_t *request, uint8_t *result)
{
    HOOK("RoutineControl", nLen, request, result, 0, 0);
    CONNECTED();
    uds_routine *found = NULL;
    for (int i = 0; i < uds.nroutines; i++) {
        uds_routine *r = &uds.routines[i];
        if (r->reqlen != nLen || memcmp(r->req, request, nLen)) continue;
        if (found) { found->used = 1; break; }   /* a later answer waits: this one is spent */
        if (!r->used) found = r;
    }
    if (!found) return -1;
    memcpy(result, found->res, found->reslen);
    if (found->sets) uds_set(UDS_DID, found->set.id, found->set.data, found->set.len);
    return found->reslen;
}

int RequestPGN(uint8_t PGNHigh, uint8_t PGNMid, uint8_t PGNLow, uint8_t *retBytes)
{
    unsigned pgn = (unsigned)PGNHigh << 16 | (unsigned)PGNMid << 8 | PGNLow;
    HOOK("RequestPGN", 0, retBytes, retBytes, pgn, 0);
    CONNECTED();
    uds_record *r = uds_find(UDS_PGN, pgn);
    if (!r) return -1;
    memcpy(retBytes, r->data, r->len);
    return r->len;
}

static unsigned request_pgn(int len, const uint8_t *bytes)
{
    unsigned pgn = 0;
    for (int i = 0; i < len && i < 3; i++) pgn |= (unsigned)bytes[i] << (8 * i);
    return pgn;
}

/* Removes the faults whose status says active (odd) or stored (even). */
static void remove_faults(int active)
{
    int kept = 0;
    for (int i = 0; i < uds.nfaults; i++)
        if ((uds.faults[i].status & 1) != active) uds.faults[kept++] = uds.faults[i];
    uds.nfaults = kept;
}

/* Declared with a reply buffer (009) and without one (004, for DM3 only, which has no reply). */
int SendDMRequest(int Len, uint8_t *bytes, uint8_t *reply, int nReplyLen)
{
    unsigned pgn = request_pgn(Len, bytes);
    HOOK("SendDMRequest", Len, bytes, reply, pgn, nReplyLen);
    CONNECTED();
    if (pgn == 65228) { remove_faults(0); return 0; }   /* DM3: clear previously active DTCs */
    uds_record *r = uds_find(UDS_DM, pgn);
    if (!r) return -1;
    memcpy(reply, r->data, r->len < nReplyLen ? r->len : nReplyLen);
    return r->len;
}

int SendDM11Message(void)
{
    HOOK("SendDM11Message", 0, NULL, NULL, 0, 0);
    CONNECTED();
    remove_faults(1);   /* DM11: clear active DTCs */
    return 0;
}

int ReadAllFaults(int nLen, uint8_t *faultList)
{
    HOOK("ReadAllFaults", nLen, faultList, faultList, 0, 0);
    CONNECTED();
    int count = uds.nfaults;
    for (int i = 0; i < count && (i + 1) * 4 <= nLen; i++) {
        uds_dtc_bytes(&uds.faults[i], faultList + i * 4);
        faultList[i * 4 + 3] = uds.faults[i].status;
    }
    return count;
}

int ReadStatusOfDTC(uint8_t b0, uint8_t b1, uint8_t b2, uint8_t *reply)
{
    HOOK("ReadStatusOfDTC", 0, reply, reply, b0 | b1 << 8 | b2 << 16, 0);
    CONNECTED();
    uds_fault *f = uds_fault_find(b0, b1, b2);
    if (!f) return -1;
    uds_dtc_bytes(f, reply);
    reply[3] = f->status;
    memcpy(reply + 4, f->ext, f->extlen);
    return 4 + f->extlen;
}

int ReadFreezeFrame(uint8_t b0, uint8_t b1, uint8_t b2, int bRecord, uint8_t *reply)
{
    HOOK("ReadFreezeFrame", 0, reply, reply, b0 | b1 << 8 | b2 << 16, bRecord);
    CONNECTED();
    uds_fault *f = uds_fault_find(b0, b1, b2);
    if (!f) return -1;
    memcpy(reply, f->frz, f->frzlen);
    return f->frzlen;
}

int64_t ClearDiagnosticInformation(void)
{
    HOOK("ClearDiagnosticInformation", 0, NULL, NULL, 0, 0);
    CONNECTED();
    uds.nfaults = 0;
    return 0x54;
}

int ReadMemoryByAddr(int nLen, uint8_t *bytes, uint8_t AddrHOB, uint8_t AddrLOB, uint8_t MemType)
{
    unsigned word = (unsigned)AddrHOB << 8 | AddrLOB;
    HOOK("ReadMemoryByAddr", nLen, bytes, bytes, word, MemType);
    CONNECTED();
    if (nLen < 0 || word * 2 + nLen > sizeof uds.mem) return -1;
    memcpy(bytes, uds.mem + word * 2, nLen);
    return nLen;
}

int WriteMemoryByAddr(int nLen, uint8_t *bytes, uint8_t AddrHOB, uint8_t AddrLOB, uint8_t MemType)
{
    unsigned word = (unsigned)AddrHOB << 8 | AddrLOB;
    HOOK("WriteMemoryByAddr", nLen, bytes, bytes, word, MemType);
    CONNECTED();
    if (!uds.unlocked) return -127;
    if (nLen < 0 || word * 2 + nLen > sizeof uds.mem) return -1;
    memcpy(uds.mem + word * 2, bytes, nLen);
    return nLen;
}

int RequestSecurityAccess4B(uint8_t bAccessMode, uint32_t *lSeed)
{
    static uint32_t state;
    HOOK("RequestSecurityAccess4B", 0, NULL, NULL, 0, bAccessMode);
    CONNECTED();
    if (!state) state = (uint32_t)time(NULL) ^ (uint32_t)getpid() << 16 ^ 0x5EED;
    do {   /* xorshift */
        state ^= state << 13; state ^= state >> 17; state ^= state << 5;
    } while (!state);
    uds.seed = state;
    *lSeed = state;
    return 0x67;
}

int CalcPassword4Bytes(int bSessionType, uint32_t Seed, uint32_t *Password)
{
    *Password = uds_key(Seed, bSessionType, 0);
    return 0;
}

int CalcPassword4BytesPABS(int bSessionType, uint32_t Seed, uint32_t *Password)
{
    *Password = uds_key(Seed, bSessionType, 1);
    return 0;
}

int ConvertPassword(uint32_t *Numbers, uint32_t Key)
{
    *Numbers ^= Key;
    return 0;
}

int SendKey4B(int nLen, uint8_t *bytes)
{
    HOOK("SendKey4B", nLen, bytes, bytes, 0, 0);
    CONNECTED();
    if (nLen != 4 || !uds.seed) return -1;
    uint32_t key = (uint32_t)bytes[0] << 24 | (uint32_t)bytes[1] << 16 | (uint32_t)bytes[2] << 8 | bytes[3];
    int ok = key == uds_key(uds.seed, uds.session, 0) || key == uds_key(uds.seed, uds.session, 1);
    uds.seed = 0;
    if (!ok) return -1;
    uds.unlocked = 1;
    return 0x67;
}
