/*
 * A stand-in for EncDecCore.dll, the product's own native library of keys, tables and hidden
 * strings (NativeCrypto.vb). It is not rebuilt: BrataLio.exe.config maps "EncDecCore.dll" here
 * (Mono's dllmap), and every export hands back nothing: strings stay empty, byte tables stay
 * zero, nothing is encrypted or decrypted. The exception are the three data-coding tables of the
 * radio protocol (Tb GetCodeData, Tc GetSeqList, Td GetRandomBytes): each call fills its 256
 * bytes from the tables file that the environment variable ENCDECCORE_TABLES names, 768 bytes in
 * that order, the file the stand-in radio reads too (stubs/RadioStandIn). Without it they stay
 * zero.
 */
#include <stdio.h>
#include <stdlib.h>
void Xc(char **token) { (void)token; }
static void empty(char *dst) { if (dst) dst[0] = 0; }
static void table(int idx, unsigned char *dst)
{
    const char *name = getenv("ENCDECCORE_TABLES");
    FILE *f = name && *name ? fopen(name, "rb") : NULL;
    if (!f) return;
    if (fseek(f, 256L * idx, SEEK_SET) == 0) fread(dst, 1, 256, f);
    fclose(f);
}
void Sa(char *dst) { empty(dst); }
void Sb(char *dst) { empty(dst); }
void Sc(char *dst) { empty(dst); }
void Sd(int id, char *dst) { (void)id; empty(dst); }
void Ta(unsigned char *dst) { (void)dst; }
void Tb(unsigned char *dst) { table(0, dst); }
void Tc(unsigned char *dst) { table(1, dst); }
void Td(unsigned char *dst) { table(2, dst); }
void Za(char *dst) { empty(dst); }
void Zb(char *dst) { empty(dst); }
void Xa(char **src, char *dst) { (void)src; empty(dst); }
void Ya(char **src, char *dst) { (void)src; empty(dst); }
void Xb(char **src, char *dst) { (void)src; empty(dst); }
void Yb(char **src, char *dst) { (void)src; empty(dst); }
