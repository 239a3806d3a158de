/* Stand-in for the native library Ext_D04 that SieDb's NativeStrings reads (the original can't be had).
   It exports only the entry points NativeStrings calls; each returns a value of ours, worked out from
   what DB.vb does with it. Nothing here is the product's own value. */
#include <string.h>

/* SIE_Stored (SQL Server stored procedures): input parameter name, then the output parameter "@RetVal" */
char *SettingText02(void) { return strdup("@ParametroIN"); }
char *SettingText03(void) { return strdup("@ParametroIN"); }
char *SettingText04(void) { return strdup("@RetVal"); }
char *SettingText05(void) { return strdup("@RetVal"); }
char *SettingText06(void) { return strdup("@RetVal"); }
/* Access identity query (SIE_SalvaDatiCornice) */
char *SettingText08(void) { return strdup("SELECT @@IDENTITY"); }
char *SettingText09(void) { return strdup("SELECT @@IDENTITY"); }
/* SIE_Normalizzadelete for Access / SQL Server, SIE_NormalizzaTrue for Access */
char *SettingText10(void) { return strdup("DELETE * FROM "); }
char *SettingText11(void) { return strdup("DELETE FROM "); }
char *SettingText12(void) { return strdup("True"); }
/* provider invariant names: Access, SQL Server, SQLite, Firebird */
char *SettingText13(void) { return strdup("System.Data.OleDb"); }
char *SettingText14(void) { return strdup("System.Data.SqlClient"); }
char *SettingText15(void) { return strdup("Mono.Data.Sqlite"); }
char *SettingText16(void) { return strdup("FirebirdSql.Data.FirebirdClient"); }
/* connection-string markers: SQL Server, Access, SQLite, Firebird */
char *SettingText17(void) { return strdup("Initial Catalog="); }
char *SettingText18(void) { return strdup("OLEDB"); }
char *SettingText19(void) { return strdup("Version=3"); }
char *SettingText20(void) { return strdup("Dialect="); }
