/* Stand-in for the native library Ext_D03.dll that SolteVo's ResourceStrings loads.
   The real library can't be had; these values are ours, worked out from what SolteVo does with them. */
#include <stdlib.h>
#include <string.h>

/* DecodedKeyA: read by nothing. */
char *xOxOOOxOOOOlxlOOxlOOxOOOOlx(void) { return strdup(""); }
/* QuoteEscape: what an embedded quote becomes inside a quoted SQL literal (fnNormString). */
char *xOxOOOxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup("''"); }
/* DecodedKeyC: the SolteVo form's Name. */
char *xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx(void) { return strdup("SolteVo"); }
/* DecodedKeyD: integer mask of ZALVIRIOFunra with no decimals (cut to the field length). */
char *xOxOOOxOOOOlxlOlxlOOxOOOOlx(void) { return strdup("##############################"); }
/* DecimalFormatDigits: decimal digits of the ZALVIRIOFunra mask. */
char *xOxOOOxOOOOlxlllxlOOxOOOOlx(void) { return strdup("000000000000000"); }
/* PaddingDigits: integer part of the ZALVIRIOFunra mask; '#' leaves spaces for ZALVIRIOFunraz to fill. */
char *xOxOOOxOOOOlxxOOlOxlOOxOOOOlx(void) { return strdup("##############################"); }
/* DotSeparator and CommaSeparator: the String method ZALVIRIOFunViaPunti calls by name. */
char *xOxOOOxOOOOlxllOxlOOxOOOOlx(void) { return strdup("Replace"); }
char *xOxOOOxOOOOlxOllxlOOxOOOOlx(void) { return strdup("Replace"); }
/* TotalsFormat: two decimals after a separator, as ZALVIRIOFunFormattaTotali needs. */
char *xOxOOOxOOOOlxlOxOlOOxOOOOlx(void) { return strdup("0.00"); }
