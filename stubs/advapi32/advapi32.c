/* Stand-in for the Windows registry calls of advapi32.dll, which Mono doesn't have.
 * Keys are folders under $REGISTRY_ROOT (default ~/.registry): a root key is a folder named like
 * HKEY_LOCAL_MACHINE, each backslash of a subkey a folder level. A REG_SZ value is a file named
 * after the value that holds its text; a trailing newline is not part of it, nor is the terminating
 * NUL that RegSetValueExA is handed. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_ACCESS_DENIED 5
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234
#define REG_SZ 1
#define MAX_KEYS 64

static char *open_keys[MAX_KEYS];

/* The folder of a root key or an open key's handle (1 to MAX_KEYS), or NULL. */
static const char *key_path(int hKey, char *buffer, size_t size)
{
    static const char *roots[] = { "HKEY_CLASSES_ROOT", "HKEY_CURRENT_USER", "HKEY_LOCAL_MACHINE", "HKEY_USERS" };
    unsigned int root = (unsigned int)hKey - 0x80000000u;
    if (root < 4) {
        const char *dir = getenv("REGISTRY_ROOT");
        if (dir) snprintf(buffer, size, "%s/%s", dir, roots[root]);
        else snprintf(buffer, size, "%s/.registry/%s", getenv("HOME"), roots[root]);
        return buffer;
    }
    return hKey > 0 && hKey <= MAX_KEYS ? open_keys[hKey - 1] : NULL;
}

int RegOpenKeyExA(int hKey, const char *lpSubKey, int ulOptions, int samDesired, int *phkResult)
{
    char buffer[4096], path[4096];
    const char *base = key_path(hKey, buffer, sizeof buffer);
    struct stat info;
    int i;
    if (!base) return ERROR_INVALID_HANDLE;
    snprintf(path, sizeof path, "%s/%s", base, lpSubKey ? lpSubKey : "");
    for (i = 0; path[i]; i++) if (path[i] == '\\') path[i] = '/';
    if (stat(path, &info) != 0 || !S_ISDIR(info.st_mode)) return ERROR_FILE_NOT_FOUND;
    for (i = 0; i < MAX_KEYS; i++) {
        if (!open_keys[i]) {
            open_keys[i] = strdup(path);
            *phkResult = i + 1;
            return ERROR_SUCCESS;
        }
    }
    return ERROR_FILE_NOT_FOUND;
}

/* Writes the cbData bytes of lpData, less a terminating NUL, into the value's file. */
int RegSetValueExA(int hKey, const char *lpValueName, int Reserved, int dwType, const char *lpData, int cbData)
{
    char buffer[4096], path[4096];
    const char *base = key_path(hKey, buffer, sizeof buffer);
    FILE *file;
    if (!base) return ERROR_INVALID_HANDLE;
    snprintf(path, sizeof path, "%s/%s", base, lpValueName ? lpValueName : "");
    file = fopen(path, "wb");
    if (!file) return ERROR_ACCESS_DENIED;
    if (cbData > 0 && lpData[cbData - 1] == '\0') cbData--;
    fwrite(lpData, 1, cbData, file);
    fclose(file);
    return ERROR_SUCCESS;
}

int RegQueryValueExA(int hKey, const char *lpValueName, int lpReserved, int *lpType, char *lpData, int *lpcbData)
{
    char buffer[4096], path[4096];
    const char *base = key_path(hKey, buffer, sizeof buffer);
    FILE *file;
    char *text;
    long length;
    if (!base) return ERROR_INVALID_HANDLE;
    snprintf(path, sizeof path, "%s/%s", base, lpValueName ? lpValueName : "");
    file = fopen(path, "rb");
    if (!file) return ERROR_FILE_NOT_FOUND;
    fseek(file, 0, SEEK_END);
    length = ftell(file);
    rewind(file);
    text = malloc(length + 1);
    length = (long)fread(text, 1, length, file);
    fclose(file);
    if (length > 0 && text[length - 1] == '\n') length--;
    if (lpType) *lpType = REG_SZ;
    if (lpData && length + 1 > *lpcbData) {
        *lpcbData = (int)length + 1;
        free(text);
        return ERROR_MORE_DATA;
    }
    if (lpData) {
        memcpy(lpData, text, length);
        lpData[length] = '\0';
    }
    *lpcbData = (int)length + 1;
    free(text);
    return ERROR_SUCCESS;
}

int RegCloseKey(int hKey)
{
    if (hKey <= 0 || hKey > MAX_KEYS || !open_keys[hKey - 1]) return ERROR_INVALID_HANDLE;
    free(open_keys[hKey - 1]);
    open_keys[hKey - 1] = NULL;
    return ERROR_SUCCESS;
}
