/* Stand-in for grfinger.dll (the fingerprint reader SDK): the functions 011 RenmeTra calls, with its status, finger and
   image callbacks. The reader is a device kept in files under $GRFINGER_DIR (default ./grfinger): a folder <id> there is
   a plugged sensor; a file <id>/dedo holding "<finger> [percent of the image not touched]" is a finger laid on it, taken
   when read. The image comes from the finger's name, the template from the image, the score from two templates: a
   template extracted from an image matches that image again, another finger's does not. */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

enum { GR_OK = 0, GR_DEFAULT_USED = 3, GR_ERROR_NOT_INITIALIZED = -2, GR_ERROR_NULL_ARGUMENT = -5, GR_ERROR_FAIL = -6,
       GR_ERROR_PARAMETERS = -8, GR_ERROR_WRONG_USE = -107, GR_ERROR_EXTRACT = -108, GR_ERROR_SIZE_OFF_RANGE = -109,
       GR_ERROR_RES_OFF_RANGE = -110, GR_ERROR_INVALID_CONTEXT = -112, GR_ERROR_NOT_ENOUGH_SPACE = -114,
       GR_ERROR_INVALID_ID_SENSOR = -204, GR_ERROR_SENSOR_NOT_CAPTURING = -205,
       GR_PLUG = 21, GR_UNPLUG = 20, GR_FINGER_DOWN = 11, GR_FINGER_UP = 10, GRFINGER_FREE = 3 };
enum { LARG = 256, ALT = 256, RES = 500, NPONTOS = 200, TAM_TPT = 6 + NPONTOS, AUSENTE = 255, MAX_SENSORES = 16 };

typedef void (*evento_cb)(const char *id, int evento);
typedef void (*imagem_cb)(const char *id, int largura, int altura, unsigned char *imagem, int res);

static int iniciado, id_limiar, id_rotacao, vf_limiar, vf_rotacao, tem_consulta;
static unsigned char consulta[TAM_TPT];
static evento_cb cb_status;
static pthread_t leitor;
static volatile int lendo;
static pthread_mutex_t trava = PTHREAD_MUTEX_INITIALIZER;
static struct { char id[128]; int plugado, capturando; evento_cb cb_dedo; imagem_cb cb_imagem; } sensores[MAX_SENSORES];
static unsigned char *imagens[8]; /* the last images stay valid while the program reads them on its own threads */
static int proxima_imagem;

static const char *pasta(void) { const char *p = getenv("GRFINGER_DIR"); return p && *p ? p : "grfinger"; }
static uint32_t proximo(uint32_t *s) { *s ^= *s << 13; *s ^= *s >> 17; *s ^= *s << 5; return *s; }
static uint32_t semente(const char *texto) { uint32_t h = 2166136261u; while (*texto) h = (h ^ (unsigned char)*texto++) * 16777619u; return h ? h : 1; }

static int sensor(const char *id)
{
    for (int i = 0; i < MAX_SENSORES; i++) if (sensores[i].id[0] && strcmp(sensores[i].id, id) == 0) return i;
    return -1;
}

/* One reading: the finger's pattern, with the given percent of its pixels left white (not touched). */
static unsigned char *imagem_do_dedo(const char *dedo, int ausente)
{
    unsigned char *img = imagens[proxima_imagem];
    if (!img) img = imagens[proxima_imagem] = malloc(LARG * ALT);
    proxima_imagem = (proxima_imagem + 1) % 8;
    uint32_t s = semente(dedo), f = s ^ 0x9E3779B9u;
    for (int i = 0; i < LARG * ALT; i++) {
        img[i] = proximo(&s) % 240;
        if ((int)(proximo(&f) % 100) < ausente) img[i] = AUSENTE;
    }
    return img;
}

static void *ler_dispositivo(void *nada)
{
    (void)nada;
    while (lendo) {
        int eventos[MAX_SENSORES] = {0};
        char caminho[4096];
        pthread_mutex_lock(&trava);
        int visto[MAX_SENSORES] = {0};
        DIR *d = opendir(pasta());
        struct dirent *e;
        while (d && (e = readdir(d))) {
            struct stat st;
            snprintf(caminho, sizeof caminho, "%s/%s", pasta(), e->d_name);
            if (e->d_name[0] == '.' || strlen(e->d_name) >= sizeof sensores[0].id || stat(caminho, &st) || !S_ISDIR(st.st_mode)) continue;
            int i = sensor(e->d_name);
            for (int j = 0; i < 0 && j < MAX_SENSORES; j++) if (!sensores[j].id[0]) { strcpy(sensores[j].id, e->d_name); i = j; }
            if (i < 0) continue;
            visto[i] = 1;
            if (!sensores[i].plugado) { sensores[i].plugado = 1; eventos[i] = GR_PLUG; }
        }
        if (d) closedir(d);
        for (int i = 0; i < MAX_SENSORES; i++)
            if (sensores[i].plugado && !visto[i]) { sensores[i].plugado = sensores[i].capturando = 0; eventos[i] = GR_UNPLUG; }
        pthread_mutex_unlock(&trava);

        for (int i = 0; i < MAX_SENSORES && lendo; i++) {
            if (eventos[i] && cb_status) cb_status(sensores[i].id, eventos[i]);
            if (!sensores[i].capturando) continue;
            snprintf(caminho, sizeof caminho, "%s/%s/dedo", pasta(), sensores[i].id);
            FILE *arq = fopen(caminho, "r");
            if (!arq) continue;
            char dedo[256] = "";
            int ausente = 0;
            int lidos = fscanf(arq, "%255s %d", dedo, &ausente);
            fclose(arq);
            unlink(caminho);
            if (lidos < 1) continue;
            unsigned char *img = imagem_do_dedo(dedo, ausente < 0 ? 0 : ausente > 100 ? 100 : ausente);
            evento_cb cb_dedo = sensores[i].cb_dedo;
            imagem_cb cb_imagem = sensores[i].cb_imagem;
            if (cb_dedo) cb_dedo(sensores[i].id, GR_FINGER_DOWN);
            if (cb_imagem) cb_imagem(sensores[i].id, LARG, ALT, img, RES);
            if (cb_dedo) cb_dedo(sensores[i].id, GR_FINGER_UP);
        }
        usleep(100000);
    }
    return NULL;
}

int GrInitialize(void)
{
    iniciado = 1;
    id_limiar = vf_limiar = 80;
    id_rotacao = vf_rotacao = 60;
    tem_consulta = 0;
    return GR_OK;
}

int GrCapFinalize(void)
{
    if (!lendo) return iniciado ? GR_OK : GR_ERROR_NOT_INITIALIZED;
    lendo = 0;
    if (pthread_equal(leitor, pthread_self())) pthread_detach(leitor);
    else {
        /* The reading thread may be inside a callback that waits for the caller's thread: it is left to end alone. */
        struct timespec ate;
        clock_gettime(CLOCK_REALTIME, &ate);
        ate.tv_sec += 2;
        if (pthread_timedjoin_np(leitor, NULL, &ate)) pthread_detach(leitor);
    }
    pthread_mutex_lock(&trava);
    memset(sensores, 0, sizeof sensores);
    pthread_mutex_unlock(&trava);
    return GR_OK;
}

int GrFinalize(void)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    GrCapFinalize();
    iniciado = 0;
    return GR_OK;
}

int GrCapInitialize(evento_cb status)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (!status) return GR_ERROR_NULL_ARGUMENT;
    cb_status = status;
    if (lendo) return GR_OK;
    lendo = 1;
    if (pthread_create(&leitor, NULL, ler_dispositivo, NULL)) { lendo = 0; return GR_ERROR_FAIL; }
    return GR_OK;
}

int GrCapStartCapture(const char *id, evento_cb dedo, imagem_cb imagem)
{
    if (!iniciado || !lendo) return GR_ERROR_NOT_INITIALIZED;
    if (!id) return GR_ERROR_NULL_ARGUMENT;
    pthread_mutex_lock(&trava);
    int i = sensor(id), r = GR_ERROR_INVALID_ID_SENSOR;
    if (i >= 0 && sensores[i].plugado) {
        sensores[i].cb_dedo = dedo;
        sensores[i].cb_imagem = imagem;
        sensores[i].capturando = 1;
        r = GR_OK;
    }
    pthread_mutex_unlock(&trava);
    return r;
}

int GrCapStopCapture(const char *id)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (!id) return GR_ERROR_NULL_ARGUMENT;
    pthread_mutex_lock(&trava);
    int i = sensor(id), r = i < 0 ? GR_ERROR_INVALID_ID_SENSOR : sensores[i].capturando ? GR_OK : GR_ERROR_SENSOR_NOT_CAPTURING;
    if (i >= 0) sensores[i].capturando = 0;
    pthread_mutex_unlock(&trava);
    return r;
}

static int imagem_valida(const unsigned char *img, int largura, int altura)
{
    if (!img) return GR_ERROR_NULL_ARGUMENT;
    if (largura < 50 || altura < 50 || largura > 1280 || altura > 1280) return GR_ERROR_SIZE_OFF_RANGE;
    return GR_OK;
}

/* The handle is a GDI+ bitmap of libgdiplus, the library that Mono's Image.FromHbitmap takes it to. */
int GrCapRawImageToHandle(const unsigned char *img, int largura, int altura, int hdc, void **handle)
{
    (void)hdc;
    int r = imagem_valida(img, largura, altura);
    if (r != GR_OK) return r;
    if (!handle) return GR_ERROR_NULL_ARGUMENT;
    void *gdip = dlopen("libgdiplus.so.0", RTLD_LAZY);
    int (*criar)(int, int, int, int, void *, void **) = gdip ? dlsym(gdip, "GdipCreateBitmapFromScan0") : NULL;
    int (*pixel)(void *, int, int, uint32_t) = gdip ? dlsym(gdip, "GdipBitmapSetPixel") : NULL;
    void *bmp = NULL;
    if (!criar || !pixel || criar(largura, altura, 0, 0x00021808 /* 24bpp RGB */, NULL, &bmp) != 0) return GR_ERROR_FAIL;
    for (int y = 0; y < altura; y++)
        for (int x = 0; x < largura; x++) {
            uint32_t c = img[y * largura + x];
            pixel(bmp, x, y, 0xFF000000u | c << 16 | c << 8 | c);
        }
    *handle = bmp;
    return GR_OK;
}

/* Template: "GRST", the number of points (2 bytes), then each sampled point's grey level in 30 steps, AUSENTE where
   the finger did not touch. Quality from the untouched part: under 10% high (2), under 30% medium (1), else bad (0). */
int GrExtract(const unsigned char *img, int largura, int altura, int res, unsigned char *tpt, int *tam, int contexto)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    int r = imagem_valida(img, largura, altura);
    if (r != GR_OK) return r;
    if (!tpt || !tam) return GR_ERROR_NULL_ARGUMENT;
    if (contexto != 0) return GR_ERROR_INVALID_CONTEXT;
    if (res < 125 || res > 1000) return GR_ERROR_RES_OFF_RANGE;
    if (*tam < TAM_TPT) return GR_ERROR_NOT_ENOUGH_SPACE;
    long brancos = 0;
    for (long i = 0; i < (long)largura * altura; i++) brancos += img[i] == AUSENTE;
    int pct = (int)(brancos * 100 / ((long)largura * altura));
    if (pct >= 90) return GR_ERROR_EXTRACT;
    memcpy(tpt, "GRST", 4);
    tpt[4] = NPONTOS & 0xFF; tpt[5] = NPONTOS >> 8;
    uint32_t s = 12345;
    for (int i = 0; i < NPONTOS; i++) {
        int y = proximo(&s) % altura, x = proximo(&s) % largura;
        unsigned char v = img[y * largura + x];
        tpt[6 + i] = v == AUSENTE ? AUSENTE : v >> 3;
    }
    *tam = TAM_TPT;
    return pct < 10 ? 2 : pct < 30 ? 1 : 0;
}

/* Score: the points touched in both templates that hold the same level (0 to 200). */
static int pontuacao(const unsigned char *a, const unsigned char *b)
{
    if (memcmp(a, "GRST", 4) || memcmp(b, "GRST", 4) || a[4] + (a[5] << 8) != NPONTOS || b[4] + (b[5] << 8) != NPONTOS) return -1;
    int n = 0;
    for (int i = 6; i < TAM_TPT; i++) n += a[i] != AUSENTE && a[i] == b[i];
    return n;
}

int GrVerify(const unsigned char *consultado, const unsigned char *referencia, int *score, int contexto)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (!consultado || !referencia || !score) return GR_ERROR_NULL_ARGUMENT;
    if (contexto != 0) return GR_ERROR_INVALID_CONTEXT;
    int n = pontuacao(consultado, referencia);
    if (n < 0) return GR_ERROR_PARAMETERS;
    *score = n;
    return n >= vf_limiar;
}

int GrIdentifyPrepare(const unsigned char *consultado, int contexto)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (!consultado) return GR_ERROR_NULL_ARGUMENT;
    if (contexto != 0) return GR_ERROR_INVALID_CONTEXT;
    if (pontuacao(consultado, consultado) < 0) return GR_ERROR_PARAMETERS;
    memcpy(consulta, consultado, TAM_TPT);
    tem_consulta = 1;
    return GR_OK;
}

int GrIdentify(const unsigned char *referencia, int *score, int contexto)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (!referencia || !score) return GR_ERROR_NULL_ARGUMENT;
    if (contexto != 0) return GR_ERROR_INVALID_CONTEXT;
    if (!tem_consulta) return GR_ERROR_WRONG_USE;
    int n = pontuacao(consulta, referencia);
    if (n < 0) return GR_ERROR_PARAMETERS;
    *score = n;
    return n >= id_limiar;
}

/* Out of range (threshold 10 to 200, rotation 0 to 180): the defaults are kept and GR_DEFAULT_USED comes back. */
static int parametros(int limiar, int rotacao, int contexto, int *p_limiar, int *p_rotacao)
{
    if (!iniciado) return GR_ERROR_NOT_INITIALIZED;
    if (contexto != 0) return GR_ERROR_INVALID_CONTEXT;
    if (limiar < 10 || limiar > 200 || rotacao < 0 || rotacao > 180) { *p_limiar = 80; *p_rotacao = 60; return GR_DEFAULT_USED; }
    *p_limiar = limiar;
    *p_rotacao = rotacao;
    return GR_OK;
}

int GrSetIdentifyParameters(int limiar, int rotacao, int contexto) { return parametros(limiar, rotacao, contexto, &id_limiar, &id_rotacao); }
int GrSetVerifyParameters(int limiar, int rotacao, int contexto) { return parametros(limiar, rotacao, contexto, &vf_limiar, &vf_rotacao); }

/* This stand-in is version 1.0 and needs no licence: it reports the free kind. */
int GrGetGrFingerVersion(unsigned char *maior, unsigned char *menor)
{
    if (!maior || !menor) return GR_ERROR_NULL_ARGUMENT;
    *maior = 1;
    *menor = 0;
    return GRFINGER_FREE;
}
