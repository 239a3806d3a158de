/* Stand-in for the native library Ext_D05.dll that RenveZa's UiStrings loads.
   The real library can't be had; these values are ours: the colour table COLORS of the shipped schema
   (PeldaLix/src/PeldaLix.sql) and its columns, and the Tag markers that keep a control out of the colouring. */
#include <stdlib.h>
#include <string.h>

char *SqlLeggiColori(void) { return strdup("SELECT * FROM COLORS WHERE UserId = "); }
char *CampoSfondoFinestra(void) { return strdup("SfondoFinestra"); }
char *CampoSfondoButton(void) { return strdup("SfondoButton"); }
char *CampoSfondoInputGriglia(void) { return strdup("SfondoInputGriglia"); }
char *CampoTestoFinestra(void) { return strdup("TestoFinestra"); }
char *CampoTestoButton(void) { return strdup("TestoButton"); }
char *CampoTestoLinkLabel(void) { return strdup("TestoLinkLabel"); }
char *IgnoraLinkLabel(void) { return strdup("NoColorLink"); }
char *IgnoraControlli(void) { return strdup("NoColorLabel"); }
char *IgnoraButton(void) { return strdup("NoColorButton"); }
char *SqlInsertParte1(void) { return strdup("INSERT INTO COLORS ("); }
char *SqlInsertParte2(void) { return strdup("UserId, "); }
char *SqlInsertParte3(void) { return strdup("SfondoFinestra, "); }
char *SqlInsertParte4(void) { return strdup("SfondoButton, "); }
char *SqlInsertParte5(void) { return strdup("SfondoInputGriglia, "); }
char *SqlInsertParte6(void) { return strdup("TestoFinestra, "); }
char *SqlInsertParte7(void) { return strdup("TestoButton, "); }
char *SqlInsertParte8(void) { return strdup("TestoLinkLabel"); }
char *SqlInsertParte9(void) { return strdup(") VALUES ("); }
char *SqlInsertSeparatore1(void) { return strdup(", "); }
char *SqlInsertSeparatore2(void) { return strdup(", "); }
char *SqlInsertSeparatore3(void) { return strdup(", "); }
char *SqlInsertSeparatore4(void) { return strdup(", "); }
char *SqlInsertSeparatore5(void) { return strdup(", "); }
char *SqlInsertSeparatore6(void) { return strdup(", "); }
char *SqlInsertChiusura(void) { return strdup(")"); }
char *SqlUpdateTabella(void) { return strdup("UPDATE COLORS SET "); }
char *SqlUpdateSfondoFinestra(void) { return strdup("SfondoFinestra = "); }
char *SqlUpdateSfondoButton(void) { return strdup(", SfondoButton = "); }
char *SqlUpdateSfondoInputGriglia(void) { return strdup(", SfondoInputGriglia = "); }
char *SqlUpdateTestoFinestra(void) { return strdup(", TestoFinestra = "); }
char *SqlUpdateTestoButton(void) { return strdup(", TestoButton = "); }
char *SqlUpdateTestoLinkLabel(void) { return strdup(", TestoLinkLabel = "); }
char *SqlUpdateWhereUserId(void) { return strdup(" WHERE UserId = "); }
