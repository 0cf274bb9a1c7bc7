/*
 * Stand-in for StreamReader.dll, the driver library of the DVB card: no card can be reached
 * here. It has only the two functions that the program calls.
 *
 * The cards it "finds" come from the environment variable EBS_DVB_CARDS, names separated by
 * ';' (unset or empty: no card).
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* Writes streamreader.log beside this library (the program's folder), in the form that
   fMain.GetDeviceList reads, and tells whether there is a card. */
int CheckForDVB(void)
{
    Dl_info info;
    char folder[4096], path[4200], names[4096];
    const char *cards = getenv("EBS_DVB_CARDS");
    int count = 0;
    FILE *log;

    if (!dladdr((void *)CheckForDVB, &info) || !info.dli_fname)
        return 0;
    snprintf(folder, sizeof folder, "%s", info.dli_fname);
    snprintf(path, sizeof path, "%s/streamreader.log", dirname(folder));
    log = fopen(path, "wb");
    if (!log)
        return 0;
    fprintf(log, "StreamReader stand-in\r\n  Available BDA-devices:\r\n");
    snprintf(names, sizeof names, "%s", cards ? cards : "");
    for (char *name = strtok(names, ";"); name; name = strtok(NULL, ";")) {
        if (*name)
            fprintf(log, "  #%-6d Name: %s\r\n", count++, name);
    }
    fclose(log);
    return count > 0;
}

/* Nothing is running on a card that isn't there: stopping always succeeds. */
int StopDVB(void)
{
    return 1;
}
