/* Stand-in for the NeoKey hardware licence key driver (ClientAPI32.dll), not the real driver.
 * It stands for a machine with no key attached: every call is refused with the same error code,
 * no buffer is changed, and each call is logged to stderr (command, first parameter, its size).
 * It never accepts a CDC request or a CPC. Mono loads it as libClientAPI32.so. */
#include <stdio.h>

#define NEOKEY_NOT_FOUND 7

short NeoKeyCall(int cmd, const char *param1, int size1, const char *param2, int size2,
                 const char *param3, int size3, void *license)
{
    (void)param2; (void)size2; (void)param3; (void)size3; (void)license;
    fprintf(stderr, "NeoKeyCall cmd=%d param1=\"%.*s\" size1=%d\n", cmd,
            param1 ? size1 : 0, param1 ? param1 : "", size1);
    fflush(stderr);
    return NEOKEY_NOT_FOUND;
}
