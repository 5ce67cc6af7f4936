/*
 * Stand-in for the native entry points of the host program smaragdwork.exe (a web application
 * server that is not part of this repository). The project binds them with
 * Declare ... Lib "smaragdwork.exe"; Mono finds this library as libsmaragdwork.exe.so.
 *
 * Each exported entry is a trampoline that jumps, with all argument registers untouched, to the
 * function pointer the stand-in host (smaragdwork.exe, Visual Basic) registered for that name
 * through smaragdwork_register at start-up. The host registers delegates that mirror each
 * Declare's signature exactly, so the marshalling on both sides matches. An entry called before
 * it is registered prints its name and aborts. x86-64 only.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* One function pointer per entry, set by smaragdwork_register. */
#define ENTRY(n) __attribute__((used)) static void *fn_##n = 0;
#include "entries.h"
#undef ENTRY

#define ENTRY(n) __attribute__((used)) static const char name_##n[] = #n;
#include "entries.h"
#undef ENTRY

__attribute__((used, noreturn)) static void smaragdwork_missing(const char *name)
{
    fprintf(stderr, "smaragdwork: host entry %s called but not provided by the stand-in host\n", name);
    fflush(stderr);
    abort();
}

/* The trampolines: r11 is a scratch register that carries no argument. */
#define ENTRY(n) __asm__(".text\n\t.globl " #n "\n\t.type " #n ",@function\n" #n ":\n\t" \
    "movq fn_" #n "(%rip), %r11\n\ttestq %r11, %r11\n\tjz 1f\n\tjmp *%r11\n" \
    "1:\n\tleaq name_" #n "(%rip), %rdi\n\tjmp smaragdwork_missing\n\t.size " #n ", .-" #n "\n");
#include "entries.h"
#undef ENTRY

static struct { const char *name; void **fn; } table[] = {
#define ENTRY(n) { #n, &fn_##n },
#include "entries.h"
#undef ENTRY
    { 0, 0 }
};

/* Binds one entry to a host function; returns 0 when the shim has no entry of that name. */
int smaragdwork_register(const char *name, void *fn)
{
    for (int i = 0; table[i].name; i++) {
        if (strcmp(table[i].name, name) == 0) {
            *table[i].fn = fn;
            return 1;
        }
    }
    return 0;
}

/* Lists the entry names, one per call, so that the host can tell which ones it leaves open. */
const char *smaragdwork_entryname(int i)
{
    if (i < 0 || i >= (int)(sizeof(table) / sizeof(table[0])) - 1) return 0;
    return table[i].name;
}
