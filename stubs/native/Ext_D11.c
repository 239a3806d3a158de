/* Stand-in for the native library Ext_D11 (010 StripePay, ExternalStrings). It exports only the entry
   points ExternalStrings calls; the values are ours, worked out from the callers: the form's name and
   title, the parameter error texts (as PaymentParameters' own texts, ending in a carriage return), the
   gateway's "no error" value (empty) that StripeReport compares with, the report errors and the CSV file name. */
#include <string.h>

char *xOxOOOxOOOOlxlOOxlOOxOOOOlx(void) { return strdup("StripePay"); }                         /* SettingA */
char *xOxOOOxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup("Form1"); }                           /* FormName */
char *xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx(void) { return strdup("StripePay"); }                      /* FormTitle */
char *xOxOOOxOOOOlxlOlxlOOxOOOOlx(void) { return strdup("Amount field Is 0\r"); }               /* AmountError */
char *xOxOOOxOOOOlxlllxlOOxOOOOlx(void) { return strdup("Currency field Is empty\r"); }         /* CurrencyError */
char *xOxOOOxOOOOlxxOOlOxlOOxOOOOlx(void) { return strdup("Description field Is empty\r"); }    /* DescriptionError */
char *xOxOOOxOOOOlxllOxlOOxOOOOlx(void) { return strdup("Customer Email field Is empty\r"); }   /* EmailError */
char *xOxOOOxOOOOlxOllxlOOxOOOOlx(void) { return strdup(""); }                                 /* NoErrorValue: the gateway's Error when nothing failed */
char *xOxOOOxOOOOlxlOxOlOOxOOOOlx(void) { return strdup("Stripe key refused: today's payments could not be read"); } /* TodayError */
char *xOxOOOxOOOOlxOlOlxOlOOxOOOOlx(void) { return strdup("No report period chosen"); }         /* NoRangeError */
char *xOxOOOxOOOOlxlOOxOOOOlxlOOxOOOOlx(void) { return strdup("StripePayments.csv"); }          /* CsvFileName */
char *xOxOOOxOOOOlxOOOOlxOOOOlxlOOxOOOOlx(void) { return strdup("StripePayments.csv"); }        /* ReportFileName */
