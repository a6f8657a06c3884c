/* Stand-in for BioMiniAdv.dll (the BioMini Advanced USB finger reader), the 9 bioMini_* exports 027 and 028 call.
   Readers are folders under $BIOMINIADV_DIR (default ./biominiadv), one per reader serial: a folder there is a plugged
   reader, the first by name is the one opened. A file <serial>/dedo holding "<finger name> [dx dy]" is a finger laid on
   the sensor (moved dx, dy pixels); the image is drawn from the finger's name and place, the template (16x24 block
   means) from the image, so the same finger gives the same template and another finger another one. The LED program
   and stored templates are written back into the reader's folder. Every export returns 1 (ok) or 0 (error); the last
   error reads "<text>|<code>". */
#define _GNU_SOURCE
#include <dirent.h>
#include <math.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

enum { LARG = 256, ALT = 288, TAM_IMAGEM = LARG * ALT, COLS = 16, LINS = 24, TAM_TEMPLATE = COLS * LINS, MAX_TEMPLATE = 768 };
enum { ERR_UNPLUGGED = 262, ERR_UNCONNECTED = 575, ERR_CAPTURE_TIMEOUT = 788, ERR_NO_IMAGE = 789, ERR_PARAM = 790 };

static char serial[256], ultimo_erro[256] = "";
static unsigned char imagem[TAM_IMAGEM];
static int iniciado, capturada;

static const char *pasta(void) { const char *p = getenv("BIOMINIADV_DIR"); return p && *p ? p : "biominiadv"; }

static int erro(const char *texto, int codigo) { snprintf(ultimo_erro, sizeof ultimo_erro, "%s|%d", texto, codigo); return 0; }

static int plugado(void)
{
    char caminho[1024]; struct stat st;
    snprintf(caminho, sizeof caminho, "%s/%s", pasta(), serial);
    return stat(caminho, &st) == 0 && S_ISDIR(st.st_mode);
}

/* The opened reader must still be plugged in. */
static int pronto(void)
{
    if (!iniciado) return erro("Device not initialized", ERR_UNCONNECTED);
    if (!plugado()) { iniciado = 0; return erro("Device unplugged", ERR_UNPLUGGED); }
    return 1;
}

static uint32_t proximo(uint32_t *s) { *s ^= *s << 13; *s ^= *s >> 17; *s ^= *s << 5; return *s; }

/* The finger's print: a seeded relief (6x6 control values) under ridges, inside the oval the finger touches. */
static void desenhar(const char *nome, int dx, int dy)
{
    uint32_t s = 2166136261u;
    for (const char *c = nome; *c; c++) s = (s ^ (unsigned char)*c) * 16777619u;
    if (!s) s = 1;
    double grade[6][6], angulo = (proximo(&s) % 180) * M_PI / 180, periodo = 6 + proximo(&s) % 5;
    for (int i = 0; i < 36; i++) grade[i / 6][i % 6] = 40 + proximo(&s) % 160;
    double cx = LARG / 2.0 + dx, cy = ALT / 2.0 + dy;
    for (int y = 0; y < ALT; y++)
        for (int x = 0; x < LARG; x++) {
            double fx = x - cx, fy = y - cy;
            if ((fx * fx) / (0.42 * LARG * 0.42 * LARG) + (fy * fy) / (0.42 * ALT * 0.42 * ALT) > 1) { imagem[y * LARG + x] = 255; continue; }
            double gx = (fx / LARG + 0.5) * 5, gy = (fy / ALT + 0.5) * 5;
            int ix = gx < 0 ? 0 : gx >= 5 ? 4 : (int)gx, iy = gy < 0 ? 0 : gy >= 5 ? 4 : (int)gy;
            double tx = gx - ix, ty = gy - iy;
            tx = tx < 0 ? 0 : tx > 1 ? 1 : tx; ty = ty < 0 ? 0 : ty > 1 ? 1 : ty;
            double base = grade[iy][ix] * (1 - tx) * (1 - ty) + grade[iy][ix + 1] * tx * (1 - ty) + grade[iy + 1][ix] * (1 - tx) * ty + grade[iy + 1][ix + 1] * tx * ty;
            double v = base + 30 * sin((fx * cos(angulo) + fy * sin(angulo)) * 2 * M_PI / periodo);
            imagem[y * LARG + x] = v < 0 ? 0 : v > 254 ? 254 : (unsigned char)v;
        }
}

int bioMini_init(void)
{
    DIR *d = opendir(pasta());
    struct dirent *e;
    char primeiro[256] = "", caminho[1024];
    struct stat st;
    while (d && (e = readdir(d))) {
        snprintf(caminho, sizeof caminho, "%s/%s", pasta(), e->d_name);
        if (e->d_name[0] == '.' || strlen(e->d_name) >= sizeof primeiro || stat(caminho, &st) || !S_ISDIR(st.st_mode)) continue;
        if (!primeiro[0] || strcmp(e->d_name, primeiro) < 0) strcpy(primeiro, e->d_name);
    }
    if (d) closedir(d);
    if (!primeiro[0]) { iniciado = 0; return erro("Device unconnected", ERR_UNCONNECTED); }
    strcpy(serial, primeiro);
    iniciado = 1;
    return 1;
}

int bioMini_uninit(void) { iniciado = 0; capturada = 0; return 1; }

int bioMini_clearCaptureImageBuffer(void)
{
    if (!pronto()) return 0;
    capturada = 0;
    return 1;
}

int bioMini_setLedLight(const char *programa, unsigned int intervalo)
{
    if (!pronto()) return 0;
    if (!programa) return erro("Invalid parameter", ERR_PARAM);
    char caminho[1024];
    snprintf(caminho, sizeof caminho, "%s/%s/led", pasta(), serial);
    FILE *f = fopen(caminho, "w");
    if (!f) return erro("Device unplugged", ERR_UNPLUGGED);
    fprintf(f, "%s %u\n", programa, intervalo);
    fclose(f);
    return 1;
}

/* Reads the finger laid on the sensor; with none there the capture times out. */
int bioMini_captureImage(unsigned char *capturado)
{
    if (capturado) *capturado = 0;
    if (!pronto()) return 0;
    char caminho[1024], nome[256] = "";
    int dx = 0, dy = 0;
    snprintf(caminho, sizeof caminho, "%s/%s/dedo", pasta(), serial);
    FILE *f = fopen(caminho, "r");
    if (!f) return erro("Capture timeout", ERR_CAPTURE_TIMEOUT);
    int lidos = fscanf(f, "%255s %d %d", nome, &dx, &dy);
    fclose(f);
    if (lidos < 1) return erro("Capture timeout", ERR_CAPTURE_TIMEOUT);
    desenhar(nome, dx, dy);
    capturada = 1;
    if (capturado) *capturado = 1;
    return 1;
}

int bioMini_downloadImage(unsigned char *buffer, unsigned int *tamanho)
{
    if (!pronto()) return 0;
    if (!capturada) return erro("No captured image", ERR_NO_IMAGE);
    if (!buffer || !tamanho) return erro("Invalid parameter", ERR_PARAM);
    memcpy(buffer, imagem, TAM_IMAGEM);
    *tamanho = TAM_IMAGEM;
    return 1;
}

int bioMini_extractTemplate(unsigned char *buffer, unsigned int *tamanho)
{
    if (!pronto()) return 0;
    if (!capturada) return erro("No captured image", ERR_NO_IMAGE);
    if (!buffer || !tamanho) return erro("Invalid parameter", ERR_PARAM);
    for (int by = 0; by < LINS; by++)
        for (int bx = 0; bx < COLS; bx++) {
            long soma = 0;
            for (int y = by * ALT / LINS; y < (by + 1) * ALT / LINS; y++)
                for (int x = bx * LARG / COLS; x < (bx + 1) * LARG / COLS; x++) soma += imagem[y * LARG + x];
            buffer[by * COLS + bx] = (unsigned char)(soma / ((ALT / LINS) * (LARG / COLS)));
        }
    *tamanho = TAM_TEMPLATE;
    return 1;
}

int bioMini_storeTemplate(unsigned short indice, const unsigned char *buffer, unsigned int *tamanho)
{
    if (!pronto()) return 0;
    if (!buffer || !tamanho || *tamanho == 0 || *tamanho > MAX_TEMPLATE) return erro("Invalid parameter", ERR_PARAM);
    char caminho[1024];
    snprintf(caminho, sizeof caminho, "%s/%s/template%u", pasta(), serial, indice);
    FILE *f = fopen(caminho, "wb");
    if (!f) return erro("Device unplugged", ERR_UNPLUGGED);
    fwrite(buffer, 1, *tamanho, f);
    fclose(f);
    return 1;
}

int bioMini_getLastError(char *mensagem, unsigned int maximo)
{
    if (!mensagem || maximo == 0) return 0;
    snprintf(mensagem, maximo, "%s", ultimo_erro);
    return 1;
}
