/* Stand-in for NImgConv.dll (Nitgen image conversion): NBioAPI_ImgConvRawToJpgBuf encodes a raw 8-bit grey image
   as a baseline JPEG (one component, standard luminance tables, quality scaled as IJG does). Returns 0 on success. */
#include <math.h>
#include <stdint.h>
#include <string.h>

static const uint8_t zigzag[64] = {0,1,8,16,9,2,3,10,17,24,32,25,18,11,4,5,12,19,26,33,40,48,41,34,27,20,13,6,7,14,21,28,
    35,42,49,56,57,50,43,36,29,22,15,23,30,37,44,51,58,59,52,45,38,31,39,46,53,60,61,54,47,55,62,63};
static const uint8_t q_lum[64] = {16,11,10,16,24,40,51,61,12,12,14,19,26,58,60,55,14,13,16,24,40,57,69,56,14,17,22,29,51,87,80,62,
    18,22,37,56,68,109,103,77,24,35,55,64,81,104,113,92,49,64,78,87,103,121,120,101,72,92,95,98,112,100,103,99};
static const uint8_t dc_bits[16] = {0,1,5,1,1,1,1,1,1,0,0,0,0,0,0,0};
static const uint8_t dc_vals[12] = {0,1,2,3,4,5,6,7,8,9,10,11};
static const uint8_t ac_bits[16] = {0,2,1,3,3,2,4,3,5,5,4,4,0,0,1,0x7d};
static const uint8_t ac_vals[162] = {
    0x01,0x02,0x03,0x00,0x04,0x11,0x05,0x12,0x21,0x31,0x41,0x06,0x13,0x51,0x61,0x07,0x22,0x71,0x14,0x32,0x81,0x91,0xa1,0x08,
    0x23,0x42,0xb1,0xc1,0x15,0x52,0xd1,0xf0,0x24,0x33,0x62,0x72,0x82,0x09,0x0a,0x16,0x17,0x18,0x19,0x1a,0x25,0x26,0x27,0x28,
    0x29,0x2a,0x34,0x35,0x36,0x37,0x38,0x39,0x3a,0x43,0x44,0x45,0x46,0x47,0x48,0x49,0x4a,0x53,0x54,0x55,0x56,0x57,0x58,0x59,
    0x5a,0x63,0x64,0x65,0x66,0x67,0x68,0x69,0x6a,0x73,0x74,0x75,0x76,0x77,0x78,0x79,0x7a,0x83,0x84,0x85,0x86,0x87,0x88,0x89,
    0x8a,0x92,0x93,0x94,0x95,0x96,0x97,0x98,0x99,0x9a,0xa2,0xa3,0xa4,0xa5,0xa6,0xa7,0xa8,0xa9,0xaa,0xb2,0xb3,0xb4,0xb5,0xb6,
    0xb7,0xb8,0xb9,0xba,0xc2,0xc3,0xc4,0xc5,0xc6,0xc7,0xc8,0xc9,0xca,0xd2,0xd3,0xd4,0xd5,0xd6,0xd7,0xd8,0xd9,0xda,0xe1,0xe2,
    0xe3,0xe4,0xe5,0xe6,0xe7,0xe8,0xe9,0xea,0xf1,0xf2,0xf3,0xf4,0xf5,0xf6,0xf7,0xf8,0xf9,0xfa};

typedef struct { uint8_t *buf; long pos, max; uint32_t acc; int nbits; int overflow; } writer;

static void put_byte(writer *w, uint8_t b) { if (w->pos < w->max) w->buf[w->pos++] = b; else w->overflow = 1; }
static void put_bytes(writer *w, const uint8_t *b, int n) { for (int i = 0; i < n; i++) put_byte(w, b[i]); }
static void put_word(writer *w, int v) { put_byte(w, (uint8_t)(v >> 8)); put_byte(w, (uint8_t)v); }

static void put_bits(writer *w, uint32_t code, int size)
{
    w->acc = (w->acc << size) | (code & ((1u << size) - 1)); w->nbits += size;
    while (w->nbits >= 8) {
        uint8_t b = (uint8_t)(w->acc >> (w->nbits - 8)); w->nbits -= 8;
        put_byte(w, b); if (b == 0xFF) put_byte(w, 0);
    }
}

static void build_codes(const uint8_t *bits, const uint8_t *vals, uint16_t *code, uint8_t *size)
{
    int k = 0; uint16_t c = 0;
    for (int len = 1; len <= 16; len++, c <<= 1)
        for (int i = 0; i < bits[len - 1]; i++, k++) { code[vals[k]] = c++; size[vals[k]] = (uint8_t)len; }
}

static int category(int v, uint32_t *bits)
{
    int a = v < 0 ? -v : v, n = 0;
    while (a) { n++; a >>= 1; }
    *bits = v < 0 ? (uint32_t)(v + (1 << n) - 1) : (uint32_t)v;
    return n;
}

uint32_t NBioAPI_ImgConvRawToJpgBuf(const uint8_t *raw, uint32_t width, uint32_t height, int quality, uint8_t *jpg, int *jpgLen)
{
    if (!raw || !jpg || !jpgLen || width == 0 || height == 0 || width > 65535 || height > 65535) return 1;
    if (quality < 1) quality = 1; if (quality > 100) quality = 100;
    int scale = quality < 50 ? 5000 / quality : 200 - quality * 2;
    uint8_t qt[64]; double fdtbl[64];
    for (int i = 0; i < 64; i++) { int q = (q_lum[i] * scale + 50) / 100; qt[i] = (uint8_t)(q < 1 ? 1 : q > 255 ? 255 : q); }
    uint16_t dc_code[12], ac_code[256]; uint8_t dc_size[12], ac_size[256];
    build_codes(dc_bits, dc_vals, dc_code, dc_size); build_codes(ac_bits, ac_vals, ac_code, ac_size);
    double c[8][8];
    for (int u = 0; u < 8; u++) for (int x = 0; x < 8; x++) c[u][x] = (u ? 0.5 : sqrt(0.125)) * cos((2 * x + 1) * u * M_PI / 16);

    writer w = { jpg, 0, (long)width * height + 4096, 0, 0, 0 };
    static const uint8_t soi_app0[] = {0xFF,0xD8,0xFF,0xE0,0,16,'J','F','I','F',0,1,1,0,0,1,0,1,0,0};
    put_bytes(&w, soi_app0, sizeof soi_app0);
    put_word(&w, 0xFFDB); put_word(&w, 67); put_byte(&w, 0);
    for (int i = 0; i < 64; i++) put_byte(&w, qt[zigzag[i]]);
    put_word(&w, 0xFFC0); put_word(&w, 11); put_byte(&w, 8); put_word(&w, (int)height); put_word(&w, (int)width);
    put_byte(&w, 1); put_byte(&w, 1); put_byte(&w, 0x11); put_byte(&w, 0);
    put_word(&w, 0xFFC4); put_word(&w, 2 + 17 + 12 + 17 + 162);
    put_byte(&w, 0x00); put_bytes(&w, dc_bits, 16); put_bytes(&w, dc_vals, 12);
    put_byte(&w, 0x10); put_bytes(&w, ac_bits, 16); put_bytes(&w, ac_vals, 162);
    static const uint8_t sos[] = {0xFF,0xDA,0,8,1,1,0,0,63,0};
    put_bytes(&w, sos, sizeof sos);

    int prev_dc = 0;
    for (uint32_t by = 0; by < height; by += 8)
        for (uint32_t bx = 0; bx < width; bx += 8) {
            double blk[8][8], f[64]; int q[64];
            for (int y = 0; y < 8; y++) for (int x = 0; x < 8; x++) {
                uint32_t sy = by + y < height ? by + y : height - 1, sx = bx + x < width ? bx + x : width - 1;
                blk[y][x] = raw[sy * width + sx] - 128.0;
            }
            for (int v = 0; v < 8; v++) for (int u = 0; u < 8; u++) {
                double s = 0;
                for (int y = 0; y < 8; y++) for (int x = 0; x < 8; x++) s += c[v][y] * c[u][x] * blk[y][x];
                f[v * 8 + u] = s;
            }
            for (int i = 0; i < 64; i++) q[i] = (int)lround(f[zigzag[i]] / qt[zigzag[i]]);
            uint32_t bits; int n = category(q[0] - prev_dc, &bits); prev_dc = q[0];
            put_bits(&w, dc_code[n], dc_size[n]); if (n) put_bits(&w, bits, n);
            int run = 0;
            for (int i = 1; i < 64; i++) {
                if (q[i] == 0) { run++; continue; }
                while (run > 15) { put_bits(&w, ac_code[0xF0], ac_size[0xF0]); run -= 16; }
                n = category(q[i], &bits);
                put_bits(&w, ac_code[(run << 4) | n], ac_size[(run << 4) | n]); put_bits(&w, bits, n); run = 0;
            }
            if (run) put_bits(&w, ac_code[0], ac_size[0]);
        }
    if (w.nbits) put_bits(&w, 0x7F, 8 - w.nbits);
    put_word(&w, 0xFFD9);
    if (w.overflow) return 2;
    *jpgLen = (int)w.pos;
    return 0;
}
