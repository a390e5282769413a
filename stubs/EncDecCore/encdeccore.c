/*
 * A stand-in for EncDecCore.dll, the product's own native library of keys, tables and hidden
 * strings (NativeCrypto.vb). It is not rebuilt: BrataLio.exe.config maps "EncDecCore.dll" here
 * (Mono's dllmap), and every export hands back nothing: strings stay empty, byte tables stay
 * zero, nothing is encrypted or decrypted.
 */
void Xc(char **token) { (void)token; }
static void empty(char *dst) { if (dst) dst[0] = 0; }
void Sa(char *dst) { empty(dst); }
void Sb(char *dst) { empty(dst); }
void Sc(char *dst) { empty(dst); }
void Sd(int id, char *dst) { (void)id; empty(dst); }
void Ta(unsigned char *dst) { (void)dst; }
void Tb(unsigned char *dst) { (void)dst; }
void Tc(unsigned char *dst) { (void)dst; }
void Td(unsigned char *dst) { (void)dst; }
void Za(char *dst) { empty(dst); }
void Zb(char *dst) { empty(dst); }
void Xa(char **src, char *dst) { (void)src; empty(dst); }
void Ya(char **src, char *dst) { (void)src; empty(dst); }
void Xb(char **src, char *dst) { (void)src; empty(dst); }
void Yb(char **src, char *dst) { (void)src; empty(dst); }
