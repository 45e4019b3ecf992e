/*
 * Stand-in for the two functions of Windows' kernel32.dll that ModuloUteisSAT declares, which
 * Linux lacks: LoadLibraryA with dlopen and GetProcAddress with dlsym. Built to libkernel32.so
 * beside the program, where the <dllmap> of its .config (src/App.config) sends Mono. As Windows
 * does, backslashes separate folders and a bare name is looked for in the current folder.
 */
#include <dlfcn.h>
#include <stdio.h>
#include <string.h>

void *LoadLibraryA(const char *nome) {
    char caminho[4096];
    snprintf(caminho, sizeof caminho, "%s%s", strpbrk(nome, "/\\") ? "" : "./", nome);
    for (char *p = caminho; *p; p++) if (*p == '\\') *p = '/';
    return dlopen(caminho, RTLD_NOW);
}

void *GetProcAddress(void *modulo, const char *nome) {
    return modulo ? dlsym(modulo, nome) : NULL;
}
