/*
 * Stand-in for the printer port LPT1, which Linux lacks. On Windows "LPT1" names the printer in
 * every folder, so the slips' File.Copy(file, "LPT1"), with or without overwrite, hands each copy
 * to the printer. Loaded into Mono by LD_PRELOAD (./iniciar, ./testar), this opens a path whose
 * last part is LPT1, when it is opened for writing, as a new file in the folder "impressora" beside
 * it, one file per print job, as the cmd.exe stand-in (cmd.vb) does with "type file > LPT1". It is
 * C because it must take the place of the C library's open().
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <time.h>

int open(const char *caminho, int modo, ...) {
    static int (*abrir)(const char *, int, ...);
    if (!abrir) abrir = dlsym(RTLD_NEXT, "open");
    va_list a;
    va_start(a, modo);
    int permissao = va_arg(a, int);
    va_end(a);
    const char *nome = strrchr(caminho, '/');
    nome = nome ? nome + 1 : caminho;
    if ((modo & O_ACCMODE) == O_RDONLY || strcasecmp(nome, "LPT1") != 0) return abrir(caminho, modo, permissao);
    char pasta[4096], trabalho[4200], hora[32];
    snprintf(pasta, sizeof pasta, "%.*simpressora", (int)(nome - caminho), caminho);
    mkdir(pasta, 0777);
    struct timespec t;
    struct tm tm;
    clock_gettime(CLOCK_REALTIME, &t);
    strftime(hora, sizeof hora, "%Y%m%d-%H%M%S", localtime_r(&t.tv_sec, &tm));
    snprintf(trabalho, sizeof trabalho, "%s/%s-%07ld.prn", pasta, hora, t.tv_nsec / 100);
    return abrir(trabalho, O_WRONLY | O_CREAT | O_EXCL, 0666);
}

int open64(const char *caminho, int modo, ...) __attribute__((alias("open")));
