/* Stand-in for dllrep.dll (the ZPM REP driver), the DLLREP_* functions that 028's ZPMComunicacao calls.
   IP mode: each REP is a text file $DLLREP_DIR/zpm-<ip>-<port>.txt (default folder ./dllrep), keyed by its address;
   the file existing is the REP answering, otherwise a command times out (-4). Lines: numero_serial=, relogio=<offset
   from this machine's clock, s>, verao=<start> <end> ("#" unset), empregador=<J|F>|<document>|<CEI>|<name>|<place>,
   funcionario=<PIS>|<registration>|<name>|<template, hex>|<keypad flag>|<keypad code>|<bar code>|<Mifare>|<tag>,
   ponto=<NSR>|<PIS>|<dd/MM/yyyy HH:mm:ss> (punches, made at the REP), papel=<0-2>, bio_tipo=<1-5>, and any status field
   by its name.
   A command returns >= 0 when done; each return line carries an error code (0 ok, 1-9 as ZPMComunicacao reads them). */
#define _GNU_SOURCE
#include <arpa/inet.h>
#include <pthread.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

enum { MAX_HANDLES = 16, TEMPO_ESGOTADO = -4 };
enum { E_OK = 0, E_MAL_INFORMADO = 1, E_VALOR_INVALIDO = 2, E_FALHA = 3, E_COMANDO_INVALIDO = 4, E_NAO_ENCONTRADO = 5 };

typedef struct { char **l; int n; } Linhas;

__attribute__((format(printf, 2, 3))) static void acrescentar(Linhas *ls, const char *fmt, ...)
{
    va_list a; char *s;
    va_start(a, fmt);
    if (vasprintf(&s, fmt, a) < 0) s = NULL;
    va_end(a);
    if (!s) return;
    ls->l = realloc(ls->l, sizeof(char *) * (ls->n + 1));
    ls->l[ls->n++] = s;
}

static void retirar(Linhas *ls, int i) { free(ls->l[i]); memmove(ls->l + i, ls->l + i + 1, sizeof(char *) * (ls->n - i - 1)); ls->n--; }

static void remover(Linhas *ls, const char *chave)
{
    size_t t = strlen(chave);
    for (int i = 0; i < ls->n; i++) if (strncmp(ls->l[i], chave, t) == 0 && ls->l[i][t] == '=') retirar(ls, i--);
}

static const char *valor(const Linhas *ls, const char *chave)
{
    size_t t = strlen(chave);
    for (int i = 0; i < ls->n; i++) if (strncmp(ls->l[i], chave, t) == 0 && ls->l[i][t] == '=') return ls->l[i] + t + 1;
    return NULL;
}

static void limpar(Linhas *ls) { for (int i = 0; i < ls->n; i++) free(ls->l[i]); free(ls->l); ls->l = NULL; ls->n = 0; }

static int ler(const char *caminho, Linhas *ls)
{
    char linha[65536];
    FILE *f = fopen(caminho, "r");
    if (!f) return -1;
    while (fgets(linha, sizeof linha, f)) { linha[strcspn(linha, "\r\n")] = 0; if (*linha) acrescentar(ls, "%s", linha); }
    fclose(f);
    return 0;
}

static int gravar(const char *caminho, Linhas *ls)
{
    char temp[1100];
    snprintf(temp, sizeof temp, "%s.%d", caminho, (int)getpid());
    FILE *f = fopen(temp, "w");
    if (!f) return -1;
    for (int i = 0; i < ls->n; i++) fprintf(f, "%s\n", ls->l[i]);
    fclose(f);
    return rename(temp, caminho);
}

/* Field n (0-based) of a "a|b|c" text, copied into at most max characters. */
static void campo(const char *texto, int n, char *destino, int max)
{
    const char *p = texto ? texto : "";
    for (; n > 0 && p; n--) p = strchr(p, '|') ? strchr(p, '|') + 1 : NULL;
    int t = p ? (int)strcspn(p, "|") : 0;
    snprintf(destino, max + 1, "%.*s", t < max ? t : max, p ? p : "");
}

static struct Driver {
    int em_uso, porta, timeout;
    char serial[18], ip[64];
    Linhas preparados, retornos; /* retornos: "<code>|<fields>" */
} drivers[MAX_HANDLES];
static int digitos_codigo_barra;
/* The driver is used from the service's threads (its monitor and the jobs): one call at a time. */
static pthread_mutex_t trava = PTHREAD_RECURSIVE_MUTEX_INITIALIZER_NP;
static pthread_mutex_t *travar(void) { pthread_mutex_lock(&trava); return &trava; }
static void destravar(pthread_mutex_t **t) { pthread_mutex_unlock(*t); }
#define TRAVA pthread_mutex_t *trava_ __attribute__((cleanup(destravar))) = travar()

static struct Driver *driver(int h) { return h >= 1 && h <= MAX_HANDLES && drivers[h - 1].em_uso ? &drivers[h - 1] : NULL; }

static void arquivo_rep(struct Driver *d, char *caminho, size_t t)
{
    const char *p = getenv("DLLREP_DIR");
    snprintf(caminho, t, "%s/zpm-%s-%d.txt", p && *p ? p : "dllrep", d->ip, d->porta);
}

static void data_hora(const Linhas *rep, char *texto, size_t t)
{
    time_t agora = time(NULL) + (valor(rep, "relogio") ? atol(valor(rep, "relogio")) : 0);
    struct tm tm;
    localtime_r(&agora, &tm);
    strftime(texto, t, "%d/%m/%Y %H:%M:%S", &tm);
}

static int data_valida(const char *texto, int com_hora, struct tm *tm)
{
    memset(tm, 0, sizeof *tm);
    char resto[8];
    int n = com_hora ? sscanf(texto, "%2d/%2d/%4d %2d:%2d:%2d%7s", &tm->tm_mday, &tm->tm_mon, &tm->tm_year, &tm->tm_hour, &tm->tm_min, &tm->tm_sec, resto)
                     : sscanf(texto, "%2d/%2d/%4d%7s", &tm->tm_mday, &tm->tm_mon, &tm->tm_year, resto);
    if (n != (com_hora ? 6 : 3) || tm->tm_mday < 1 || tm->tm_mday > 31 || tm->tm_mon < 1 || tm->tm_mon > 12 || tm->tm_year < 1970 ||
        tm->tm_hour > 23 || tm->tm_min > 59 || tm->tm_sec > 59) return 0;
    tm->tm_mon--; tm->tm_year -= 1900; tm->tm_isdst = -1;
    return 1;
}

static int pis_valido(const char *pis) { return strlen(pis) == 11 && strspn(pis, "0123456789") == 11 && strspn(pis, "0") != 11; }

static long data_numero(const char *ddmmyyyy) { int d, m, a; return sscanf(ddmmyyyy, "%d/%d/%d", &d, &m, &a) == 3 ? a * 10000L + m * 100 + d : -1; }

static int funcionario(const Linhas *rep, const char *pis)
{
    for (int i = 0; i < rep->n; i++) if (strncmp(rep->l[i], "funcionario=", 12) == 0 && strncmp(rep->l[i] + 12, pis, 11) == 0 && rep->l[i][23] == '|') return i;
    return -1;
}

/* Runs one command on the REP's lines; appends its return lines to d->retornos and gives the code. */
static int executar(struct Driver *d, Linhas *rep, const char *cmd)
{
    char op[32], a[8][256];
    campo(cmd, 0, op, 31);
    for (int i = 0; i < 8; i++) campo(cmd, i + 1, a[i], 255);
    struct tm tm;
    if (strcmp(op, "DATAHORA") == 0) {
        if (!data_valida(a[0], 1, &tm)) return E_VALOR_INVALIDO;
        remover(rep, "relogio");
        acrescentar(rep, "relogio=%ld", (long)(mktime(&tm) - time(NULL)));
    } else if (strcmp(op, "VERAO") == 0) {
        if ((strcmp(a[0], "#") && !data_valida(a[0], 0, &tm)) || (strcmp(a[1], "#") && !data_valida(a[1], 0, &tm))) return E_VALOR_INVALIDO;
        remover(rep, "verao");
        acrescentar(rep, "verao=%s %s", a[0], a[1]);
    } else if (strcmp(op, "EMPREGADOR") == 0) {
        int existe = valor(rep, "empregador") != NULL, operacao = atoi(a[0]);
        if (operacao == 0) { if (!existe) return E_NAO_ENCONTRADO; remover(rep, "empregador"); return E_OK; }
        if (operacao != 1 && operacao != 2) return E_COMANDO_INVALIDO;
        if (operacao == 2 && !existe) return E_NAO_ENCONTRADO;
        if ((strcmp(a[1], "J") && strcmp(a[1], "F")) || strspn(a[2], "0123456789") != strlen(a[2]) || strlen(a[2]) != (a[1][0] == 'J' ? 14u : 11u)) return E_VALOR_INVALIDO;
        if (!*a[4]) return E_MAL_INFORMADO;
        remover(rep, "empregador");
        acrescentar(rep, "empregador=%s|%s|%s|%s|%s", a[1], a[2], a[3], a[4], a[5]);
    } else if (strcmp(op, "FUNCIONARIO") == 0) {
        /* "FUNCIONARIO|<operation>|<the rest as stored>" */
        const char *resto = strchr(strchr(cmd, '|') + 1, '|');
        resto = resto ? resto + 1 : "";
        int operacao = atoi(a[0]), i = funcionario(rep, a[1]);
        if (!pis_valido(a[1])) return E_VALOR_INVALIDO;
        if (operacao == 0) { if (i < 0) return E_NAO_ENCONTRADO; retirar(rep, i); return E_OK; }
        if (operacao != 1 && operacao != 2) return E_COMANDO_INVALIDO;
        if (operacao == 1 && i >= 0) return E_MAL_INFORMADO;
        if (operacao == 2 && i < 0) return E_NAO_ENCONTRADO;
        if (!*a[3]) return E_MAL_INFORMADO;
        if (i >= 0) retirar(rep, i);
        acrescentar(rep, "funcionario=%s", resto);
    } else if (strcmp(op, "BUSCAVERAO") == 0) {
        char ini[16] = "", fim[16] = "";
        if (valor(rep, "verao")) sscanf(valor(rep, "verao"), "%15s %15s", ini, fim);
        acrescentar(&d->retornos, "0|%s|%s", strcmp(ini, "#") ? ini : "", strcmp(fim, "#") ? fim : "");
    } else if (strcmp(op, "BUSCAEMPREGADOR") == 0) {
        if (!valor(rep, "empregador")) return 0;
        acrescentar(&d->retornos, "0|%s", valor(rep, "empregador"));
        return 1;
    } else if (strcmp(op, "BUSCAFUNCIONARIOS") == 0) {
        for (int i = 0; i < rep->n; i++)
            if (strncmp(rep->l[i], "funcionario=", 12) == 0 && (!*a[0] || strncmp(rep->l[i] + 12, a[0], 11) == 0))
                acrescentar(&d->retornos, "0|%s", rep->l[i] + 12);
    } else if (strcmp(op, "BUSCAPONTO") == 0) {
        long ini = data_numero(a[0]), fim = data_numero(a[1]);
        if (ini < 0 || fim < 0) return E_VALOR_INVALIDO;
        for (int i = 0; i < rep->n; i++) {
            char dh[32];
            if (strncmp(rep->l[i], "ponto=", 6)) continue;
            campo(rep->l[i] + 6, 2, dh, 31);
            long dia = data_numero(dh);
            if (dia >= ini && dia <= fim) acrescentar(&d->retornos, "0|%s", rep->l[i] + 6);
        }
    } else if (strcmp(op, "BUSCASTATUS") == 0) {
        long nsr = 0, bio = 0;
        char pis[16] = "", dh[32] = "", agora[32], nsr_texto[24], bio_texto[24], uso[24], ini[16] = "#", fim[16] = "#";
        for (int i = 0; i < rep->n; i++) {
            if (strncmp(rep->l[i], "ponto=", 6) == 0 && atol(rep->l[i] + 6) >= nsr) { nsr = atol(rep->l[i] + 6); campo(rep->l[i] + 6, 1, pis, 15); campo(rep->l[i] + 6, 2, dh, 31); }
            if (strncmp(rep->l[i], "funcionario=", 12) == 0) { char t[4]; campo(rep->l[i] + 12, 3, t, 2); bio += *t != 0; }
        }
        if (valor(rep, "verao")) sscanf(valor(rep, "verao"), "%15s %15s", ini, fim);
        data_hora(rep, agora, sizeof agora);
        snprintf(nsr_texto, sizeof nsr_texto, "%ld", nsr);
        snprintf(bio_texto, sizeof bio_texto, "%ld", bio);
        snprintf(uso, sizeof uso, "%ld", nsr * 34);
#define V(k) (valor(rep, k) ? valor(rep, k) : "")
        acrescentar(&d->retornos, "0|%s|%s|%s|%s|%s|%s|%s|%s|%s|%s|%s|1|%s|%s|%s|%s|%s|%s|%s|%s|%s|%s|%s|%s|%d|%s|%s|%s|%s",
                    valor(rep, "numero_serial") ? valor(rep, "numero_serial") : d->serial, pis, dh, valor(rep, "papel") ? valor(rep, "papel") : "1",
                    agora, V("memoria_mrp"), uso, V("versao_rep"), V("cutter"), V("versao_mt"), valor(rep, "empregador") ? "1" : "0",
                    nsr_texto, V("nsr_max"), V("bio_tipo"), V("versao_bio"), V("seguranca_bio"), bio_texto, V("bio_max"), V("versao_mrp"),
                    V("dhcp"), d->ip, V("gateway"), V("mascara"), d->porta, V("mac"), strcmp(ini, "#") ? "1" : "0",
                    strcmp(ini, "#") ? ini : "", strcmp(fim, "#") ? fim : "");
#undef V
    } else
        return E_COMANDO_INVALIDO;
    return E_OK;
}

/* Sends one command to the REP at the address. */
__attribute__((format(printf, 3, 4))) static int despachar(struct Driver *d, int escreve, const char *fmt, ...)
{
    va_list va; char *cmd;
    va_start(va, fmt);
    if (vasprintf(&cmd, fmt, va) < 0) cmd = NULL;
    va_end(va);
    if (!cmd) return -1;
    limpar(&d->retornos);
    char caminho[1024];
    int r;
    Linhas rep = {0};
    arquivo_rep(d, caminho, sizeof caminho);
    if (!d->ip[0] || ler(caminho, &rep) < 0) r = TEMPO_ESGOTADO;
    else {
        r = executar(d, &rep, cmd);
        if (r > 0 && strncmp(cmd, "BUSCAEMPREGADOR", 15)) { acrescentar(&d->retornos, "%d|", r); r = -1; }
        else if (escreve && gravar(caminho, &rep) < 0) { acrescentar(&d->retornos, "%d|", E_FALHA); r = -1; }
    }
    limpar(&rep);
    free(cmd);
    return r;
}

int DLLREP_IniciaDriver(const char *numero_fabricacao)
{
    TRAVA;
    if (!numero_fabricacao || strlen(numero_fabricacao) != 17 || strspn(numero_fabricacao, "0123456789") != 17) return -1;
    for (int i = 0; i < MAX_HANDLES; i++)
        if (!drivers[i].em_uso) {
            memset(&drivers[i], 0, sizeof drivers[i]);
            drivers[i].em_uso = 1;
            drivers[i].timeout = 30000;
            strcpy(drivers[i].serial, numero_fabricacao);
            return i + 1;
        }
    return -1;
}

int DLLREP_EncerraDriver(int h)
{
    TRAVA;
    struct Driver *d = driver(h);
    if (!d) return -1;
    limpar(&d->preparados); limpar(&d->retornos);
    d->em_uso = 0;
    return 1;
}

int DLLREP_DefineModoIP(int h, const char *ip, int porta)
{
    TRAVA;
    struct Driver *d = driver(h);
    struct in_addr e;
    if (!d) return -1;
    if (!ip || inet_pton(AF_INET, ip, &e) != 1 || porta < 1 || porta > 65535) return -2;
    snprintf(d->ip, sizeof d->ip, "%s", ip);
    d->porta = porta;
    return 1;
}

int DLLREP_DefineTimeout(int h, int timeout)
{
    TRAVA;
    struct Driver *d = driver(h);
    if (!d) return -1;
    if (timeout <= 0) return -2;
    d->timeout = timeout;
    return 1;
}

int DLLREP_AjustaHorarioVerao(int h, const char *inicio, const char *fim)
{
    TRAVA;
    struct Driver *d = driver(h);
    return d ? despachar(d, 1, "VERAO|%s|%s", inicio ? inicio : "", fim ? fim : "") : -1;
}

int DLLREP_BuscaHorarioVerao(int h) { TRAVA; struct Driver *d = driver(h); return d ? despachar(d, 0, "BUSCAVERAO") : -1; }

int DLLREP_Empregador(int h, int operacao, const char *tipo, const char *identificacao, const char *cei, const char *razao, const char *local)
{
    TRAVA;
    struct Driver *d = driver(h);
    return d ? despachar(d, 1, "EMPREGADOR|%d|%s|%s|%s|%s|%s", operacao, tipo ? tipo : "", identificacao ? identificacao : "", cei ? cei : "",
                         razao ? razao : "", local ? local : "") : -1;
}

int DLLREP_BuscaEmpregador(int h) { TRAVA; struct Driver *d = driver(h); return d ? despachar(d, 0, "BUSCAEMPREGADOR") : -1; }

/* Queues a person for DLLREP_Funcionario_Envia; gives the return line that will carry his result. */
int DLLREP_Funcionario_Prepara(int h, int operacao, const char *pis, const char *matricula, const char *nome, const char *template,
                               const char *pis_teclado, const char *codigo_teclado, const char *codigo_barra, const char *mifare, const char *tag)
{
    TRAVA;
    struct Driver *d = driver(h);
    if (!d) return -1;
    const char *t = template && strcmp(template, "#") ? template : "";
    char *hex = malloc(strlen(t) * 2 + 1);
    for (size_t i = 0; i <= strlen(t); i++) sprintf(hex + 2 * i, "%02x", (unsigned char)t[i]);
    hex[strlen(t) * 2] = 0;
#define S(x) ((x) ? (x) : "")
    acrescentar(&d->preparados, "FUNCIONARIO|%d|%s|%s|%s|%s|%s|%s|%s|%s|%s", operacao, S(pis), S(matricula), S(nome), hex, S(pis_teclado),
                S(codigo_teclado), S(codigo_barra), S(mifare), S(tag));
#undef S
    free(hex);
    return d->preparados.n;
}

int DLLREP_Funcionario_Envia(int h)
{
    TRAVA;
    struct Driver *d = driver(h);
    if (!d) return -1;
    if (d->preparados.n == 0) return 0;
    Linhas codigos = {0};
    int r = 0;
    for (int i = 0; i < d->preparados.n && r != TEMPO_ESGOTADO; i++) {
        r = despachar(d, 1, "%s", d->preparados.l[i]);
        acrescentar(&codigos, "%d|", r == -1 && d->retornos.n ? atoi(d->retornos.l[0]) : r < 0 ? E_FALHA : E_OK);
    }
    limpar(&d->retornos);
    d->retornos = codigos;
    limpar(&d->preparados);
    return r == TEMPO_ESGOTADO ? r : d->retornos.n;
}

int DLLREP_AtualizaDataHora(int h, const char *data_hora) { TRAVA; struct Driver *d = driver(h); return d ? despachar(d, 1, "DATAHORA|%s", data_hora ? data_hora : "") : -1; }

int DLLREP_BuscaTodosFuncionarios(int h) { TRAVA; struct Driver *d = driver(h); return d ? despachar(d, 0, "BUSCAFUNCIONARIOS|") : -1; }

int DLLREP_BuscaPonto(int h, const char *inicio, const char *fim)
{
    TRAVA;
    struct Driver *d = driver(h);
    return d ? despachar(d, 0, "BUSCAPONTO|%s|%s", inicio ? inicio : "", fim ? fim : "") : -1;
}

int DLLREP_BuscaStatus(int h) { TRAVA; struct Driver *d = driver(h); return d ? despachar(d, 0, "BUSCASTATUS") : -1; }

int DLLREP_BuscaStatusCompleto(int h) { TRAVA; return DLLREP_BuscaStatus(h); }

int DLLREP_LimpaComandos(int h)
{
    TRAVA;
    struct Driver *d = driver(h);
    if (!d) return -1;
    limpar(&d->preparados); limpar(&d->retornos);
    return 1;
}

int DLLREP_ObtemCodigoErro(int h, int linha)
{
    TRAVA;
    struct Driver *d = driver(h);
    return d && linha >= 1 && linha <= d->retornos.n ? atoi(d->retornos.l[linha - 1]) : -1;
}

int DLLREP_TotalRetornos(int h) { TRAVA; struct Driver *d = driver(h); return d ? d->retornos.n : -1; }

/* Copies field n of return line 'linha' into each given buffer, as far as its documented size. */
static int retorno(int h, int linha, int n, char **destinos, const int *tamanhos)
{
    struct Driver *d = driver(h);
    if (!d || linha < 1 || linha > d->retornos.n) return -1;
    const char *texto = strchr(d->retornos.l[linha - 1], '|') + 1;
    for (int i = 0; i < n; i++) if (destinos[i]) campo(texto, i, destinos[i], tamanhos[i]);
    return 1;
}

int DLLREP_RetornoHorarioVerao(int h, char *inicio, char *fim)
{
    TRAVA;
    char *d[] = { inicio, fim }; int t[] = { 10, 10 };
    return retorno(h, 1, 2, d, t);
}

int DLLREP_RetornoEmpregador(int h, char *tipo, char *identificacao, char *cei, char *razao, char *local)
{
    TRAVA;
    char *d[] = { tipo, identificacao, cei, razao, local }; int t[] = { 1, 14, 12, 150, 100 };
    return retorno(h, 1, 5, d, t);
}

int DLLREP_RetornoFuncionario(int h, int linha, char *pis, char *matricula, char *nome, char *template, char *pis_teclado,
                              char *codigo_teclado, char *codigo_barra, char *mifare, char *tag)
{
    TRAVA;
    char *d[] = { pis, matricula, nome, NULL, pis_teclado, codigo_teclado, codigo_barra, mifare, tag };
    int t[] = { 11, 20, 52, 0, 1, 16, 20, 20, 20 };
    int r = retorno(h, linha, 9, d, t);
    if (r > 0 && template) { /* the template is kept in hex */
        char hex[40001];
        campo(strchr(driver(h)->retornos.l[linha - 1], '|') + 1, 3, hex, 40000);
        size_t n = strlen(hex) / 2;
        for (size_t i = 0; i < n; i++) { unsigned b; sscanf(hex + 2 * i, "%2x", &b); template[i] = (char)b; }
        template[n] = 0;
    }
    return r;
}

int DLLREP_RetornoPonto(int h, int linha, char *pis, char *data_hora, char *nsr)
{
    TRAVA;
    char *d[] = { nsr, pis, data_hora }; int t[] = { 20, 12, 19 };
    return retorno(h, linha, 3, d, t);
}

int DLLREP_RetornoStatusCompleto(int h, char *serial, char *pis, char *dh_marcacao, char *papel, char *dh, char *mem_total, char *mem_uso,
                                 char *rep_versao, char *cutter, char *mt_versao, char *emp_cad, char *emp_max, char *nsr, char *nsr_max,
                                 char *bio_tipo, char *bio_versao, char *bio_seg, char *bio_cad, char *bio_max, char *mrp_versao, char *dhcp,
                                 char *ip, char *gateway, char *mascara, char *porta, char *mac, char *verao, char *verao_ini, char *verao_fim)
{
    TRAVA;
    char *d[] = { serial, pis, dh_marcacao, papel, dh, mem_total, mem_uso, rep_versao, cutter, mt_versao, emp_cad, emp_max, nsr, nsr_max,
                  bio_tipo, bio_versao, bio_seg, bio_cad, bio_max, mrp_versao, dhcp, ip, gateway, mascara, porta, mac, verao, verao_ini, verao_fim };
    int t[] = { 17, 12, 19, 1, 20, 20, 20, 20, 2, 20, 10, 10, 10, 10, 2, 10, 3, 10, 10, 20, 1, 16, 16, 16, 10, 24, 1, 10, 10 };
    return retorno(h, 1, 29, d, t);
}

int DLLREP_RetornoStatus(int h, char *serial, char *pis, char *dh_marcacao, char *papel, char *dh, char *mem_total, char *mem_uso)
{
    TRAVA;
    char *d[] = { serial, pis, dh_marcacao, papel, dh, mem_total, mem_uso }; int t[] = { 17, 12, 19, 1, 20, 20, 20 };
    return retorno(h, 1, 7, d, t);
}

/* Bar-code digits: 0 (automatic) or 2 to 20. */
int DLLREP_ConfiguraCodigoBarra(int tamanho)
{
    TRAVA;
    if (tamanho != 0 && (tamanho < 2 || tamanho > 20)) return -1;
    digitos_codigo_barra = tamanho;
    return 1;
}

