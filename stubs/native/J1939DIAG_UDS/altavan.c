/* Stand-in for J1939DIAG_UDS.dll, for the unit of 005 AltaVan Aftermarket Programming: the
 * unit's parameter memory is EEPROM, so what a program writes into it stays when the program
 * disconnects and is there again when it (or a later program) connects to the same unit, as on
 * a real unit. The rest of the unit is read afresh from its description file on each Connect. */
#include "uds.h"
#include <stdlib.h>
#include <string.h>

static uint8_t eeprom[sizeof uds.mem];
static char eeprom_unit[4096];
static int kept, restore;

static long altavan_hook(const char *entry, int n, uint8_t *in, uint8_t *out, unsigned id, int arg)
{
    const char *unit = getenv("J1939DIAG_UDS_UNIT");
    (void)n; (void)in; (void)out; (void)id; (void)arg;
    if (!strcmp(entry, "Disconnect")) {
        if (uds.connected && unit) {
            memcpy(eeprom, uds.mem, sizeof eeprom);
            strncpy(eeprom_unit, unit, sizeof eeprom_unit - 1);
            kept = 1;
        }
    } else if (!strcmp(entry, "Connect")) {
        /* the file is loaded after the hooks: the kept memory goes back on the next call */
        restore = kept && unit && !strcmp(unit, eeprom_unit);
    } else if (restore && uds.connected) {
        memcpy(uds.mem, eeprom, sizeof eeprom);
        restore = 0;
    }
    return UDS_PASS;
}

__attribute__((constructor)) static void altavan_init(void) { uds_add_hook(altavan_hook); }
