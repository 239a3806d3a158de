/* Stand-in for the native library Ext_D02 (CalviLia's ConfigStrings), which cannot be had.
   Exports only the entry points ConfigStrings declares; the values are ours, worked out from Zip.vb. */
#include <string.h>

/* ZipPassword: read password of CREScompatta; same as the writer password, so CRECompattaFile's zips extract. */
char *xOxOOOxOOOOlxlOOxlOOxOOOOlx(void) { return strdup("Pz7kR2vQ9mWt"); }
/* ReplaceOld / ReplaceNew: an existing program file is renamed to a backup before it is overwritten. */
char *xOxOOOxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup(".exe"); }
char *xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx(void) { return strdup(".exe.bak"); }
/* TempInfix: the extracted file must land on the original name (the error path kills it there), so nothing is inserted. */
char *xOxOOOxOOOOlxlOlxlOOxOOOOlx(void) { return strdup(""); }
/* LogName: file in the destination folder that keeps the last extraction error. */
char *xOxOOOxOOOOlxlllxlOOxOOOOlx(void) { return strdup("Scompatta.log"); }
/* DirSeparator: the separator Directory.GetFiles puts before a file name (Mono on Linux). */
char *xOxOOOxOOOOlxxOOlOxlOOxOOOOlx(void) { return strdup("/"); }
/* AltSeparator: the alternative separator (backslash, as the program's own paths; MONO_IOMAP=all maps it). */
char *xOxOOOxOOOOlxllOxlOOxOOOOlx(void) { return strdup("\\"); }
/* WriterPassword: password of CRECompattaFile's entries. */
char *xOxOOOxOOOOlxOllxlOOxOOOOlx(void) { return strdup("Pz7kR2vQ9mWt"); }
/* ExtensionSeparator: CRECompattaFile keeps the text after it as the entry name, so it is the directory separator. */
char *xOxOOOxOOOOlxlOxOlOOxOOOOlx(void) { return strdup("/"); }
