/* Stand-in for kernel32's LoadLibrary/GetProcAddress/FreeLibrary (027 and 028 load BioMiniAdv.dll at run time):
   "X.dll" is opened as libX.so from this library's own folder (the install folder), else through the loader's search
   path; FreeLibrary takes the handle LoadLibrary returned and closes it. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <limits.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>

static char pasta_propria[PATH_MAX];
void *LoadLibrary(const char *nome);

static void *abrir(const char *nome, int modo)
{
    const char *base = strrchr(nome, '\\') ? strrchr(nome, '\\') + 1 : strrchr(nome, '/') ? strrchr(nome, '/') + 1 : nome;
    char so[PATH_MAX], caminho[PATH_MAX * 2];
    size_t n = strlen(base);
    if (n > 4 && strcasecmp(base + n - 4, ".dll") == 0) snprintf(so, sizeof so, "lib%.*s.so", (int)(n - 4), base);
    else snprintf(so, sizeof so, "%s", base);
    if (!pasta_propria[0]) {
        Dl_info info;
        if (dladdr((void *)LoadLibrary, &info) && info.dli_fname && strrchr(info.dli_fname, '/'))
            snprintf(pasta_propria, sizeof pasta_propria, "%.*s", (int)(strrchr(info.dli_fname, '/') - info.dli_fname), info.dli_fname);
    }
    snprintf(caminho, sizeof caminho, "%s/%s", pasta_propria, so);
    void *h = dlopen(caminho, modo);
    return h ? h : dlopen(so, modo);
}

void *LoadLibrary(const char *nome) { return nome ? abrir(nome, RTLD_NOW | RTLD_NODELETE) : NULL; }

void *GetProcAddress(void *modulo, const char *funcao) { return modulo && funcao ? dlsym(modulo, funcao) : NULL; }

/* The library stays mapped (RTLD_NODELETE), so delegates bound before a FreeLibrary stay callable, as on Windows while
   another reference holds the module. */
int FreeLibrary(void *modulo) { return modulo && dlclose(modulo) == 0; }
