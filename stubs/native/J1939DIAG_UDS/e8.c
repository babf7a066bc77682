/* Stand-in for J1939DIAG_UDS.dll: what only the E8 pneumatic ABS unit (004, stubs/units/e8.txt)
 * does beside the generic unit of uds.c. The unit is the one whose system configuration F1F4
 * says tractor ABS (byte 0 = 8), E8 (byte 2 = 3).
 * - Its outputs IO control (identifier 0002, byte 0: relay 01, ABS lamp 08, ATC lamp 10, trailer
 *   warning lamp 20) switches the lamps it reports: EBC1 (PGN 61441) byte 6 bits 5-6 and 7-8,
 *   byte 8 bits 7-8, and the warning lamp identifier D040 (byte 1 bit 7). */
#include "uds.h"
#include <string.h>

static void set_state(uint8_t *b, int shift, int on)
{
    *b = (uint8_t)((*b & ~(3 << shift)) | (on ? 1 : 0) << shift);
}

static long e8_hook(const char *entry, int n, uint8_t *in, uint8_t *out, unsigned id, int arg)
{
    uds_record *config = uds_find(UDS_DID, 0xF1F4), *ebc1, *lamp;
    (void)out; (void)arg;
    if (!uds.connected || !config || config->len < 3 || config->data[0] != 8 || config->data[2] != 3)
        return UDS_PASS;
    if (!strcmp(entry, "IOControl") && id == 0x0002 && n > 0) {
        if ((ebc1 = uds_find(UDS_PGN, 0xF001)) && ebc1->len >= 8) {
            set_state(&ebc1->data[5], 4, in[0] & 0x08);
            set_state(&ebc1->data[5], 6, in[0] & 0x10);
            set_state(&ebc1->data[7], 6, in[0] & 0x20);
        }
        if ((lamp = uds_find(UDS_DID, 0xD040)) && lamp->len >= 2)
            lamp->data[1] = (uint8_t)((lamp->data[1] & 0x7F) | (in[0] & 0x08 ? 0x80 : 0));
    }
    return UDS_PASS;   /* the generic behaviour follows: it stores the outputs */
}

__attribute__((constructor)) static void e8_init(void)
{
    uds_add_hook(e8_hook);
}
