/* Stand-in for the copy-protection libraries KeyLib32.dll and TrgLib32.dll (Windows DLLs, not to be
   had here; not the real libraries): a native library that REFUSES every call the program makes, so
   that its own refusal paths run instead of ending in DllNotFoundException. Written from the Declare
   lines of GARLAVIO/TestS2S_CopyAuthentication.vb, with only the functions that file calls
   (it calls none of TrgLib32's). The validation test fails, no licence file opens, every call on a
   licence-file handle fails, and there is no computer number, random number, code, list or date.
   Nothing here can unlock the program. Mono finds it as libKeyLib32.so beside GARLAVIO.exe (the
   build makes it there).   Build: gcc -shared -fPIC -o libKeyLib32.so keylib32.c */

/* Return codes named in TestS2S_CopyAuthentication.vb. */
#define PP_FALSE 0
#define ERR_HFILE_ERROR 4
#define ERR_CANNOT_OPEN_FILE 7

/* Library check: no answer matches a validation result. */
int pp_libtest(int testnum) { return 0; }

/* No licence file opens. */
int pp_lfopen(const char *file, int lfflags, int lftype, const char *password, int *handle) { *handle = 0; return ERR_CANNOT_OPEN_FILE; }
int pp_lfclose(int handle) { return ERR_HFILE_ERROR; }

/* No computer number, no random number, and no code is valid (action 0: "Invalid Code"). */
int pp_compno(int cnotype, const char *file, const char *hard_drive) { return 0; }
int pp_cenum(void) { return 0; }
int pp_tcode(int number, int cenum, int computer, int seed) { return 0; }

/* Calls on a licence-file handle: no handle is open, so each fails and reads nothing. */
int pp_copycheck(int handle, int action, int comp_num) { return ERR_HFILE_ERROR; }
int pp_copyadd(int handle, int flags, int comp_num) { return ERR_HFILE_ERROR; }
int pp_copydelete(int handle, int comp_num) { return ERR_HFILE_ERROR; }
int pp_copyget(int handle, int slot, int *comp_num) { *comp_num = 0; return ERR_HFILE_ERROR; }
int pp_getvarchar(int handle, int var_no, char *buffer) { return ERR_HFILE_ERROR; }
int pp_getvarnum(int handle, int var_no, int *value) { *value = 0; return ERR_HFILE_ERROR; }
int pp_getvardate(int handle, int var_no, int *month, int *day, int *year) { *month = *day = *year = 0; return ERR_HFILE_ERROR; }
int pp_setvarchar(int handle, int var_no, const char *buffer) { return ERR_HFILE_ERROR; }
int pp_setvardate(int handle, int var_no, int month, int day, int year) { return ERR_HFILE_ERROR; }
int pp_upddate(int handle, int flag) { return ERR_HFILE_ERROR; }
int pp_expired(int handle) { return ERR_HFILE_ERROR; }
/* The caller refuses on PP_FALSE (the clock check failed). */
int pp_valdate(int handle) { return PP_FALSE; }

/* No date. */
void pp_getdate(int *month, int *day, int *year, int *dayofweek) { *month = *day = *year = *dayofweek = 0; }
void pp_adddays(int *month, int *day, int *year, int days) { *month = *day = *year = 0; }
