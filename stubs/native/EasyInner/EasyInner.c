/* Stand-in for EasyInner.dll (the Inner Acesso access-control terminal SDK), the functions that 028's
   InnerAcessoComunicacao calls. Each terminal is a text file $EASYINNER_DIR/inner<number>.txt (default folder
   ./easyinner), keyed by its Inner number: the file existing is the terminal answering. Settings, band tables and lists
   are gathered in this library and written into the file by the Enviar* call of the terminal; the clock is kept as an
   offset from this machine's clock; punches ("bilhete=<type> <dd> <mm> <yy> <hh> <mi> <card>" lines, made at the
   terminal) are handed out oldest first, the card padded to the digit count set, and removed once collected.
   Returns: 0 ok, 1 command error (no terminal, nothing to collect, bad value), 2 port not open, 9 bad connection type. */
#define _GNU_SOURCE
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

enum { OK = 0, ERRO = 1, PORTA_NAOABERTA = 2, TIPO_CONEXAO_INVALIDA = 9 };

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

/* Drops the lines "chave=..." (all of them, or the first only). */
static void remover(Linhas *ls, const char *chave, int so_primeira)
{
    size_t t = strlen(chave);
    for (int i = 0; i < ls->n; i++)
        if (strncmp(ls->l[i], chave, t) == 0 && ls->l[i][t] == '=') {
            free(ls->l[i]);
            memmove(ls->l + i, ls->l + i + 1, sizeof(char *) * (ls->n - i - 1));
            ls->n--; i--;
            if (so_primeira) return;
        }
}

static const char *valor(const Linhas *ls, const char *chave)
{
    size_t t = strlen(chave);
    for (int i = 0; i < ls->n; i++) if (strncmp(ls->l[i], chave, t) == 0 && ls->l[i][t] == '=') return ls->l[i] + t + 1;
    return NULL;
}

static void limpar(Linhas *ls) { for (int i = 0; i < ls->n; i++) free(ls->l[i]); free(ls->l); ls->l = NULL; ls->n = 0; }

static void arquivo(int inner, char *caminho, size_t t)
{
    const char *p = getenv("EASYINNER_DIR");
    snprintf(caminho, t, "%s/inner%d.txt", p && *p ? p : "easyinner", inner);
}

/* The terminal's lines; -1 when no terminal answers at that number. */
static int carregar(int inner, Linhas *ls)
{
    char caminho[1024], linha[4096];
    arquivo(inner, caminho, sizeof caminho);
    FILE *f = fopen(caminho, "r");
    if (!f) return -1;
    while (fgets(linha, sizeof linha, f)) {
        linha[strcspn(linha, "\r\n")] = 0;
        if (*linha) acrescentar(ls, "%s", linha);
    }
    fclose(f);
    return 0;
}

static int salvar(int inner, Linhas *ls)
{
    char caminho[1024], temp[1100];
    arquivo(inner, caminho, sizeof caminho);
    snprintf(temp, sizeof temp, "%s.%d", caminho, (int)getpid());
    FILE *f = fopen(temp, "w");
    if (!f) return ERRO;
    for (int i = 0; i < ls->n; i++) fprintf(f, "%s\n", ls->l[i]);
    fclose(f);
    return rename(temp, caminho) == 0 ? OK : ERRO;
}

static int tipo_conexao = -1, porta_aberta;
static Linhas configuracao, horarios, lista_acesso, sem_digital;
static int quantidade_digitos = 14;

__attribute__((format(printf, 2, 3))) static void definir(const char *chave, const char *fmt, ...)
{
    va_list a; char v[256];
    va_start(a, fmt); vsnprintf(v, sizeof v, fmt, a); va_end(a);
    remover(&configuracao, chave, 0);
    acrescentar(&configuracao, "%s=%s", chave, v);
}

/* Opens the terminal for a command: the port must be open and the terminal must answer. */
static int abrir(int inner, Linhas *ls)
{
    if (!porta_aberta) return PORTA_NAOABERTA;
    return carregar(inner, ls) == 0 ? OK : ERRO;
}

/* Replaces the terminal's lines "chave=" with the gathered list, then empties the list. */
static unsigned char enviar_lista(int inner, const char *chave, Linhas *lista)
{
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    if (r == OK) {
        remover(&ls, chave, 0);
        for (int i = 0; i < lista->n; i++) acrescentar(&ls, "%s=%s", chave, lista->l[i]);
        r = salvar(inner, &ls);
    }
    limpar(&ls);
    if (r == OK) limpar(lista);
    return r;
}

unsigned char DefinirTipoConexao(unsigned char tipo)
{
    if (tipo > 2) return TIPO_CONEXAO_INVALIDA;
    tipo_conexao = tipo;
    return OK;
}

/* Type 2 (registered port) needs a real port number; types 0 and 1 choose their own. */
unsigned char AbrirPortaComunicacao(int porta)
{
    if (tipo_conexao < 0) return TIPO_CONEXAO_INVALIDA;
    if (tipo_conexao == 2 && (porta < 1 || porta > 65535)) return ERRO;
    porta_aberta = 1;
    return OK;
}

void FecharPortaComunicacao(void) { porta_aberta = 0; }

unsigned char DefinirPadraoCartao(unsigned char padrao) { definir("padrao_cartao", "%d", padrao); return OK; }
unsigned char ConfigurarLeitorProximidadeHIDAbaTrack2(void) { definir("leitor_proximidade", "HIDAbaTrack2"); return OK; }
unsigned char ConfigurarLeitorProximidadeMotorolaAbaTrack2(void) { definir("leitor_proximidade", "MotorolaAbaTrack2"); return OK; }
unsigned char ConfigurarLeitorProximidadeWiegand(void) { definir("leitor_proximidade", "Wiegand"); return OK; }
unsigned char ConfigurarLeitorProximidadeSmartCard(void) { definir("leitor_proximidade", "SmartCard"); return OK; }
unsigned char ConfigurarLeitorProximidadeAcura(void) { definir("leitor_proximidade", "Acura"); return OK; }
unsigned char ConfigurarLeitorProximidadeWiegandFacilityCode(void) { definir("leitor_proximidade", "WiegandFacilityCode"); return OK; }
unsigned char ConfigurarLeitorProximidadeSmartCardAcura(void) { definir("leitor_proximidade", "SmartCardAcura"); return OK; }
unsigned char ConfigurarInnerOffLine(void) { definir("modo", "offline"); return OK; }
unsigned char ConfigurarInnerOnLine(void) { definir("modo", "online"); return OK; }
unsigned char HabilitarTeclado(unsigned char habilita, unsigned char ecoar) { definir("teclado", "%d %d", habilita, ecoar); return OK; }
unsigned char ConfigurarAcionamento1(unsigned char funcao, unsigned char tempo) { definir("rele1", "%d %d", funcao, tempo); return OK; }
unsigned char ConfigurarAcionamento2(unsigned char funcao, unsigned char tempo) { definir("rele2", "%d %d", funcao, tempo); return OK; }
unsigned char ConfigurarTipoLeitor(unsigned char tipo) { definir("tipo_leitor", "%d", tipo); return OK; }
unsigned char ConfigurarLeitor1(unsigned char operacao) { definir("leitor1", "%d", operacao); return OK; }
unsigned char ConfigurarLeitor2(unsigned char operacao) { definir("leitor2", "%d", operacao); return OK; }
unsigned char DefinirCodigoEmpresa(int codigo) { definir("codigo_empresa", "%d", codigo); return OK; }
unsigned char DefinirTipoListaAcesso(unsigned char tipo) { definir("lista_acesso", "%d", tipo); return OK; }
unsigned char RegistrarAcessoNegado(unsigned char tipo) { definir("registro_negado", "%d", tipo); return OK; }
unsigned char CartaoMasterLiberaAcesso(unsigned char libera) { definir("master_libera", "%d", libera); return OK; }

unsigned char DefinirQuantidadeDigitosCartao(unsigned char quantidade)
{
    if (quantidade < 1 || quantidade > 20) return ERRO;
    quantidade_digitos = quantidade;
    definir("digitos_cartao", "%d", quantidade);
    return OK;
}

unsigned char DefinirNumeroCartaoMaster(const char *master)
{
    if (!master || !*master || strspn(master, "0123456789") != strlen(master)) return ERRO;
    definir("cartao_master", "%s", master);
    return OK;
}

/* Writes the gathered settings into the terminal; they stay gathered for the next terminal. */
unsigned char EnviarConfiguracoes(int inner)
{
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    for (int i = 0; r == OK && i < configuracao.n; i++) {
        char chave[64];
        snprintf(chave, sizeof chave, "cfg.%.*s", (int)strcspn(configuracao.l[i], "="), configuracao.l[i]);
        remover(&ls, chave, 0);
        acrescentar(&ls, "cfg.%s", configuracao.l[i]);
    }
    if (r == OK) r = salvar(inner, &ls);
    limpar(&ls);
    return r;
}

unsigned char EnviarRelogio(int inner, unsigned char dia, unsigned char mes, unsigned char ano, unsigned char hora, unsigned char minuto, unsigned char segundo)
{
    struct tm t = { .tm_mday = dia, .tm_mon = mes - 1, .tm_year = 100 + ano, .tm_hour = hora, .tm_min = minuto, .tm_sec = segundo, .tm_isdst = -1 };
    if (dia < 1 || dia > 31 || mes < 1 || mes > 12 || ano > 99 || hora > 23 || minuto > 59 || segundo > 59) return ERRO;
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    if (r == OK) {
        remover(&ls, "relogio", 0);
        acrescentar(&ls, "relogio=%ld", (long)(mktime(&t) - time(NULL)));
        r = salvar(inner, &ls);
    }
    limpar(&ls);
    return r;
}

unsigned char ReceberRelogio(int inner, unsigned char *dia, unsigned char *mes, unsigned char *ano, unsigned char *hora, unsigned char *minuto, unsigned char *segundo)
{
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    if (r == OK) {
        time_t agora = time(NULL) + (valor(&ls, "relogio") ? atol(valor(&ls, "relogio")) : 0);
        struct tm t;
        localtime_r(&agora, &t);
        *dia = t.tm_mday; *mes = t.tm_mon + 1; *ano = t.tm_year % 100; *hora = t.tm_hour; *minuto = t.tm_min; *segundo = t.tm_sec;
    }
    limpar(&ls);
    return r;
}

/* Band <horario> holds, per weekday (1-7), up to four times (faixa 1-4). */
unsigned char InserirHorarioAcesso(unsigned char horario, unsigned char dia, unsigned char faixa, unsigned char hora, unsigned char minuto)
{
    if (horario < 1 || dia < 1 || dia > 7 || faixa < 1 || faixa > 4 || hora > 23 || minuto > 59) return ERRO;
    acrescentar(&horarios, "%d %d %d %02d:%02d", horario, dia, faixa, hora, minuto);
    return OK;
}

unsigned char EnviarHorariosAcesso(int inner) { return enviar_lista(inner, "horario", &horarios); }

unsigned char InserirUsuarioListaAcesso(const char *cartao, unsigned char horario)
{
    if (!cartao || !*cartao) return ERRO;
    acrescentar(&lista_acesso, "%s %d", cartao, horario);
    return OK;
}

unsigned char EnviarListaAcesso(int inner) { return enviar_lista(inner, "acesso", &lista_acesso); }

unsigned char IncluirUsuarioSemDigitalBio(const char *cartao)
{
    if (!cartao || !*cartao) return ERRO;
    acrescentar(&sem_digital, "%s", cartao);
    return OK;
}

unsigned char EnviarListaUsuariosSemDigitalBio(int inner) { return enviar_lista(inner, "sem_digital", &sem_digital); }

/* Hands out the oldest punch and removes it from the terminal; 1 when there is none. */
unsigned char ColetarBilhete(int inner, unsigned char *tipo, unsigned char *dia, unsigned char *mes, unsigned char *ano, unsigned char *hora, unsigned char *minuto, char *cartao)
{
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    const char *b = r == OK ? valor(&ls, "bilhete") : NULL;
    int t, d, m, a, h, mi;
    char c[64];
    if (r == OK && (!b || sscanf(b, "%d %d %d %d %d %d %63s", &t, &d, &m, &a, &h, &mi, c) != 7)) r = ERRO;
    if (r == OK) {
        *tipo = t; *dia = d; *mes = m; *ano = a; *hora = h; *minuto = mi;
        snprintf(cartao, 100, "%0*ld", quantidade_digitos, atol(c));
        remover(&ls, "bilhete", 1);
        r = salvar(inner, &ls);
    } else
        usleep(50000); /* a terminal with nothing to hand out answers after a round trip */
    limpar(&ls);
    return r;
}

unsigned char ConfigurarBio(int inner, unsigned char identificacao, unsigned char verificacao)
{
    Linhas ls = {0};
    int r = abrir(inner, &ls);
    if (r == OK) {
        remover(&ls, "bio", 0);
        acrescentar(&ls, "bio=%d %d", identificacao, verificacao);
        r = salvar(inner, &ls);
    }
    limpar(&ls);
    return r;
}
