/*
 * Stand-in for the DinkeyChange library of the USB licence key, a device that is not here.
 * It exports the calls that the program makes, finds no key and refuses every update code.
 */
#include <stdint.h>

int DCGetInfo(int type_mask, int model_mask, const char *prodcode_mask, int array_length,
              int *num_found, int *type_array, int *model_array, unsigned char *prodcode_array,
              uint32_t *dongle_number, int *update_number)
{
    *num_found = 0;
    return 0;
}

/* Refused: no key is connected to apply the code to. */
int DCDoUpdateCodeString(const char *update_code_string, int *confirmation_code, int *extended_error)
{
    *confirmation_code = 0;
    *extended_error = 0;
    return 1;
}
