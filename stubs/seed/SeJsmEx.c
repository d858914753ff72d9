/* Stand-in for SeJsmEx.dll (SEED string cipher of 001 CmpSeed) over libcrypto's SEED: ECB, PKCS#7 padding, upper-case hex text. */
#define OPENSSL_SUPPRESS_DEPRECATED
#include <openssl/seed.h>
#include <string.h>
#include <stdio.h>

static SEED_KEY_SCHEDULE ks;

void SetKey(const char *key)
{
    unsigned char k[SEED_KEY_LENGTH] = {0};
    size_t n = key ? strlen(key) : 0;
    memcpy(k, key, n < sizeof k ? n : sizeof k);
    SEED_set_key(k, &ks);
}

/* out is the caller's 2048-character buffer; the caller keeps all of it but NULs and trims it. */
void EncryptString(const char *in, char *out)
{
    size_t n = in ? strlen(in) : 0, m = (n / 16 + 1) * 16, i;
    unsigned char b[SEED_BLOCK_SIZE];
    *out = 0;
    if (m * 2 >= 2048) return;
    for (i = 0; i < m; i++) {
        b[i % 16] = i < n ? in[i] : (unsigned char)(m - n);
        if (i % 16 < 15) continue;
        SEED_encrypt(b, b, &ks);
        for (int j = 0; j < 16; j++) sprintf(out + 2 * (i - 15 + j), "%02X", b[j]);
    }
}

void DecryptString(const char *in, char *out)
{
    size_t n = in ? strlen(in) : 0, i, j;
    unsigned int v;
    unsigned char b[SEED_BLOCK_SIZE];
    *out = 0;
    if (n == 0 || n % 32 || n / 2 >= 2048) return;
    for (i = 0; i < n; i += 32) {
        for (j = 0; j < 16; j++) {
            if (sscanf(in + i + 2 * j, "%2x", &v) != 1) { memset(out, 0, i / 2); return; }
            b[j] = v;
        }
        SEED_decrypt(b, b, &ks);
        memcpy(out + i / 2, b, 16);
    }
    n /= 2;
    v = (unsigned char)out[n - 1];
    if (v < 1 || v > 16) v = n;
    memset(out + n - v, 0, v);
}
