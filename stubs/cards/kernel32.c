/* Stands in for kernel32 (Windows): the event calls the project declares (CreateEvent, SetEvent,
 * ResetEvent, WaitForSingleObject). A handle is a sim_event_t (sim.c), the same kind the card
 * stand-ins hand out from int_enable; waits are real, with a timeout. */
#include "sim.h"

void *CreateEvent(void *lpEventAttributes, int bManualReset, int bInitialState, const char *lpName)
{
    return sim_event_new(bManualReset, bInitialState);
}

int SetEvent(void *hEvent)
{
    if (!hEvent)
        return 0;
    sim_event_set(hEvent);
    return 1;
}

int ResetEvent(void *hEvent)
{
    if (!hEvent)
        return 0;
    sim_event_reset(hEvent);
    return 1;
}

int WaitForSingleObject(void *handle, int milliseconds)
{
    return handle ? sim_event_wait(handle, milliseconds) : -1;
}
