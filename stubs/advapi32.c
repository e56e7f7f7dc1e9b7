/* Stand-in for the Windows DLL advapi32's registry, built as libadvapi32.so for Mono: only the
   functions Form1 calls, with Form1's Declare types (Integer handles). A key is a folder and a
   value one file holding its bytes, under the folder named by the environment variable
   GALDARO_REGISTRY_DIR ($HOME/.galdaro-registry when unset): HKEY_LOCAL_MACHINE\SOFTWARE\X is
   <folder>/HKEY_LOCAL_MACHINE/SOFTWARE/X. Every key can be opened; a handle from RegOpenKeyA
   stands for its key path. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234
#define REG_SZ 1
#define MAX_KEYS 64

/* The key paths of the handles 1..MAX_KEYS given out by RegOpenKeyA. */
static char *keys[MAX_KEYS];

/* The key path of a handle: a predefined key (HKEY_CLASSES_ROOT 0x80000000 .. HKEY_USERS
   0x80000003) or one from RegOpenKeyA; NULL for an unknown handle. */
static const char *key_path(int hKey)
{
    static const char *roots[] = { "HKEY_CLASSES_ROOT", "HKEY_CURRENT_USER", "HKEY_LOCAL_MACHINE", "HKEY_USERS" };
    unsigned int root = (unsigned int)hKey - 0x80000000u;
    if (root < 4)
        return roots[root];
    if (hKey >= 1 && hKey <= MAX_KEYS)
        return keys[hKey - 1];
    return NULL;
}

/* The file of a value of a key, "<folder>/<key path>/<value name>", with '\' made '/'; with
   make_folders, the key's folders are made. NULL for an unknown handle. */
static char *value_file(int hKey, const char *lpValueName, int make_folders)
{
    const char *key = key_path(hKey);
    const char *folder = getenv("GALDARO_REGISTRY_DIR");
    const char *below = "";
    const char *name = lpValueName ? lpValueName : "";
    char *path, *p;
    if (key == NULL)
        return NULL;
    if (folder == NULL || *folder == '\0') {
        folder = getenv("HOME") ? getenv("HOME") : "";
        below = "/.galdaro-registry";
    }
    path = malloc(strlen(folder) + strlen(below) + strlen(key) + strlen(name) + 3);
    sprintf(path, "%s%s/%s/%s", folder, below, key, name);
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    if (make_folders)
        for (p = strchr(path + 1, '/'); p != NULL; p = strchr(p + 1, '/')) {
            *p = '\0';
            mkdir(path, 0777);
            *p = '/';
        }
    return path;
}

int RegOpenKeyA(int hKey, const char *lpSubKey, int *phkResult)
{
    const char *key = key_path(hKey);
    char *path;
    int i;
    if (key == NULL)
        return ERROR_INVALID_HANDLE;
    path = malloc(strlen(key) + strlen(lpSubKey ? lpSubKey : "") + 2);
    sprintf(path, lpSubKey && *lpSubKey ? "%s\\%s" : "%s", key, lpSubKey);
    for (i = 0; i < MAX_KEYS && keys[i] != NULL && strcmp(keys[i], path) != 0; i++)
        ;
    if (i == MAX_KEYS) {
        free(path);
        return ERROR_INVALID_HANDLE;
    }
    if (keys[i] == NULL)
        keys[i] = path;
    else
        free(path);
    *phkResult = i + 1;
    return ERROR_SUCCESS;
}

/* The program writes only REG_SZ values, so every value reads back as REG_SZ. */
int RegQueryValueExA(int hKey, const char *lpValueName, int lpReserved, int *lpType, char *lpData, int *lpcbData)
{
    char *path = value_file(hKey, lpValueName, 0);
    FILE *file;
    long size;
    int result = ERROR_SUCCESS;
    if (path == NULL)
        return ERROR_INVALID_HANDLE;
    file = fopen(path, "rb");
    free(path);
    if (file == NULL)
        return ERROR_FILE_NOT_FOUND;
    fseek(file, 0, SEEK_END);
    size = ftell(file);
    rewind(file);
    if (lpData != NULL) {
        if (lpcbData == NULL || size > *lpcbData)
            result = ERROR_MORE_DATA;
        else
            fread(lpData, 1, size, file);
    }
    fclose(file);
    if (lpType != NULL)
        *lpType = REG_SZ;
    if (lpcbData != NULL)
        *lpcbData = (int)size;
    return result;
}

int RegSetValueExA(int hKey, const char *lpValueName, int Reserved, int dwType, const char *lpData, int cbData)
{
    char *path = value_file(hKey, lpValueName, 1);
    FILE *file;
    if (path == NULL)
        return ERROR_INVALID_HANDLE;
    file = fopen(path, "wb");
    free(path);
    if (file == NULL)
        return ERROR_FILE_NOT_FOUND;
    /* A string is never read past its terminating null. */
    if (dwType == REG_SZ && lpData != NULL && cbData > (int)strlen(lpData) + 1)
        cbData = (int)strlen(lpData) + 1;
    if (lpData != NULL && cbData > 0)
        fwrite(lpData, 1, cbData, file);
    fclose(file);
    return ERROR_SUCCESS;
}

int RegDeleteValueA(int hKey, const char *lpValueName)
{
    char *path = value_file(hKey, lpValueName, 0);
    int result;
    if (path == NULL)
        return ERROR_INVALID_HANDLE;
    result = remove(path) == 0 ? ERROR_SUCCESS : ERROR_FILE_NOT_FOUND;
    free(path);
    return result;
}
