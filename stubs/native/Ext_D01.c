/* Stand-in for the native library Ext_D01 (ValvaDor's KeyStore), which cannot be had.
   Exports only the 23 entry points KeyStore declares; the key fragments are ours, of the lengths Crypto.vb needs:
   DES takes the first 8 characters of each key set's IV string as key and its last 8, reversed, as IV, so those are
   ASCII (the Chr() separators Crypto inserts fall outside them); key set 5 is the 32-byte AES key. */
#include <string.h>

/* Key set 1 */
char *xOxOOOxOOOOlxlOOxlOOxOOOOlx(void) { return strdup("Rt4k"); }
char *xOxOOOxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup("9wQz"); }
char *xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx(void) { return strdup("hP2vN"); }
char *xOxOOOxOOOOlxlOlxlOOxOOOOlx(void) { return strdup("e7X"); }
char *xOxOOOxOOOOlxlllxlOOxOOOOlx(void) { return strdup("Lm3sQa8J"); }
/* Key set 2 */
char *xOxOOOxOOOOlxxOOlOxlOOxOOOOlx(void) { return strdup("Vb8n"); }
char *xOxOOOxOOOOlxllOxlOOxOOOOlx(void) { return strdup("Tq1"); }
char *xOxOOOxOOOOlxOllxlOOxOOOOlx(void) { return strdup("Zc6w"); }
char *xOxOOOxOOOOlxlOxOlOOxOOOOlx(void) { return strdup("Yd5rGk2M"); }
char *xOxOOOxOOOOlxOlOlxOlOOxOOOOlx(void) { return strdup("uF7"); }
char *xOxOOOxOOOOlxlOOxOOOOlxlOOxOOOOlx(void) { return strdup("pWx3S"); }
/* Key set 3 */
char *xOxOOOxOOOOlxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup("Hs9e"); }
char *xOxOOOxOOOOlxxOxOOOxOOOOlxlOOxOOOOlx(void) { return strdup("Bj4t"); }
char *xOxOOOxOOOOlxlOlxOOOOlxlOOxOOOOlx(void) { return strdup("Qn6yKa1D"); }
char *xOxOOOxOOOOlxlllxOOOOlxlOOxOOOOlx(void) { return strdup("wR8cEm5Z"); }
/* Key set 4 */
char *xOxOOOxOOOOlxxOOlOxOOOOlxlOOxOOOOlx(void) { return strdup("Gx2p"); }
char *xOxOOOxOOOOlxllOxOOOOlxlOOxOOOOlx(void) { return strdup("Lu7"); }
char *xOxOOOxOOOOlxOllxOOOOlxlOOxOOOOlx(void) { return strdup("Nf3h"); }
char *xOxOOOxOOOOlxlOxOOOOOlxlOOxOOOOlx(void) { return strdup("Ck8wPz4T"); }
char *xOxOOOxOOOOlxOlOlxOOOOOlxlOOxOOOOlx(void) { return strdup("jV2"); }
char *xOxOOOxOOOOlxlOOxxOxOOOxlOOxOOOOlx(void) { return strdup("sM9"); }
char *xOxOOOxOOOOlxOOOOlxxOxOOOxlOOxOOOOlx(void) { return strdup("Ua6gXe1R"); }
/* Key set 5: AES-256 key (32 bytes) */
char *xOxOOOxOOOOlxxOxOOOxxOxOOOxlOOxOOOOlx(void) { return strdup("f3Kq8ZrT1vWm6YpB9dLs2HxN7cJg4EaU"); }
