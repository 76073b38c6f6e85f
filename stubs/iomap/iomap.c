/* Stand-in for Windows path handling in native code: MONO_IOMAP=all maps "\" to "/" for Mono's
   own file access, but libgdiplus (Image.FromFile, Image.Save, ...) opens files with fopen.
   Preloaded (LD_PRELOAD), this maps "\" to "/" in the paths given to fopen. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static FILE *mapped(const char *name, const char *path, const char *mode) {
    FILE *(*real)(const char *, const char *) = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, name);
    if (!path || !strchr(path, '\\')) return real(path, mode);
    char *copy = strdup(path);
    for (char *c = copy; *c; c++) if (*c == '\\') *c = '/';
    FILE *f = real(copy, mode);
    free(copy);
    return f;
}

FILE *fopen(const char *path, const char *mode) { return mapped("fopen", path, mode); }
FILE *fopen64(const char *path, const char *mode) { return mapped("fopen64", path, mode); }
