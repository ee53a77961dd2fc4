/* Stand-in for sevZip40.dll (zip library): the calls CvO_Zip_File makes, handed on to libzip.
   The VB Declares pass ByRef String, which arrives as char** (ANSI); Windows paths with
   backslashes are turned into '/' paths here. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>
#include <zip.h>

static int rate = 6;
static short enc;
static char root[4096];

static void unixpath(const char *s, char *out, size_t n)
{
    snprintf(out, n, "%s", s ? s : "");
    for (char *p = out; *p; p++) if (*p == '\\') *p = '/';
}

/* Unlock key: the stand-in accepts any non-empty one. Returns a Win32 BOOL. */
int InitZip(char **key) { return key && *key && **key; }

/* Language of the library's own messages; the stand-in shows none. */
void SetLanguage(int n) { (void)n; }

void SetCompressionRate(int n) { rate = n < 0 ? 0 : n > 9 ? 9 : n; }

/* Entry names are stored relative to this folder when the file lies below it. */
void SaveFolderLocation(char **dir)
{
    unixpath(dir ? *dir : NULL, root, sizeof root);
    size_t l = strlen(root);
    while (l > 1 && root[l - 1] == '/') root[--l] = 0;
}

/* 0 none, 1 AES-128, 2 AES-256 (VB enum EncryptMode As Int16). */
void SetEncryption(short mode) { enc = mode; }

/* Writes a new archive zipFile holding srcFile, AES-encrypted when a password is given.
   Returns the number of files zipped (1); 0 when the archive exists and nOverwrite = 0;
   a negative libzip error code (-ZIP_ER_*) on failure. hStatus (progress window) unused. */
int ZipFile(char **zipFile, char **srcFile, char **password, int nOverwrite, int hStatus)
{
    char zp[4096], sp[4096];
    const char *pw = password && *password && **password ? *password : NULL, *name;
    int err = 0;
    (void)hStatus;
    unixpath(zipFile ? *zipFile : NULL, zp, sizeof zp);
    unixpath(srcFile ? *srcFile : NULL, sp, sizeof sp);
    if (!*zp || access(sp, R_OK)) return -ZIP_ER_OPEN;
    if (!nOverwrite && access(zp, F_OK) == 0) return 0;
    size_t rl = strlen(root);
    if (rl && !strncmp(sp, root, rl) && sp[rl] == '/') name = sp + rl + 1;
    else name = (name = strrchr(sp, '/')) ? name + 1 : sp;

    zip_t *za = zip_open(zp, ZIP_CREATE | ZIP_TRUNCATE, &err);
    if (!za) return -err;
    zip_source_t *src = zip_source_file(za, sp, 0, -1);
    zip_int64_t i = src ? zip_file_add(za, name, src, ZIP_FL_OVERWRITE | ZIP_FL_ENC_UTF_8) : -1;
    if (i < 0) {
        if (src) zip_source_free(src);
    } else if (zip_set_file_compression(za, i, rate ? ZIP_CM_DEFLATE : ZIP_CM_STORE, rate) < 0
               || (pw && zip_file_set_encryption(za, i, enc == 1 ? ZIP_EM_AES_128 : ZIP_EM_AES_256, pw) < 0)) {
        i = -1;
    }
    if (i >= 0 && zip_close(za) == 0) return 1;
    err = zip_error_code_zip(zip_get_error(za));
    zip_discard(za);
    return -(err ? err : ZIP_ER_INTERNAL);
}
