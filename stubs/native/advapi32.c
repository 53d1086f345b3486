/* Stand-in for the registry functions of the Windows advapi32.dll, which can't be had here: a
 * registry kept in memory for the life of the process. Keys are named by their full path under the
 * root key, without regard to case; a handle is a small number for one opened key. */
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdio.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234
#define MAX_ITEMS 256

typedef struct { char *key, *name; int type, size; char *data; } value_t;
static char *keys[MAX_ITEMS];
static value_t values[MAX_ITEMS];
static char *handles[MAX_ITEMS]; /* handle n is handles[n - 1]: the key's full path */

static int find_key(const char *path) {
    for (int i = 0; i < MAX_ITEMS; i++) if (keys[i] && !strcasecmp(keys[i], path)) return i;
    return -1;
}

/* The full path of sub_key under a root key (a number below 0) or an opened handle; NULL if the
 * handle is not open. */
static char *full_path(int hkey, const char *sub_key) {
    char root[16];
    const char *base = root;
    if (hkey < 0) sprintf(root, "%d", hkey);
    else if (hkey >= 1 && hkey <= MAX_ITEMS && handles[hkey - 1]) base = handles[hkey - 1];
    else return NULL;
    char *path = malloc(strlen(base) + strlen(sub_key ? sub_key : "") + 2);
    strcpy(path, base);
    if (sub_key && *sub_key) { strcat(path, "\\"); strcat(path, sub_key); }
    return path;
}

static int open_handle(char *path) {
    for (int i = 0; i < MAX_ITEMS; i++) if (!handles[i]) { handles[i] = path; return i + 1; }
    free(path);
    return 0;
}

static value_t *find_value(int hkey, const char *name) {
    if (hkey < 1 || hkey > MAX_ITEMS || !handles[hkey - 1]) return NULL;
    for (int i = 0; i < MAX_ITEMS; i++)
        if (values[i].key && !strcasecmp(values[i].key, handles[hkey - 1]) && !strcasecmp(values[i].name, name ? name : ""))
            return &values[i];
    return NULL;
}

int RegOpenKeyExA(int hkey, const char *sub_key, int options, int sam, int *result) {
    char *path = full_path(hkey, sub_key);
    *result = 0;
    if (!path) return ERROR_INVALID_HANDLE;
    if (find_key(path) < 0) { free(path); return ERROR_FILE_NOT_FOUND; }
    *result = open_handle(path);
    return ERROR_SUCCESS;
}

int RegCreateKeyExA(int hkey, const char *sub_key, int reserved, const char *class_name, int options,
                    int sam, void *security, int *result, int *disposition) {
    char *path = full_path(hkey, sub_key);
    *result = 0;
    if (!path) return ERROR_INVALID_HANDLE;
    *disposition = 2; /* REG_OPENED_EXISTING_KEY */
    if (find_key(path) < 0) {
        for (int i = 0; i < MAX_ITEMS; i++) if (!keys[i]) { keys[i] = strdup(path); break; }
        *disposition = 1; /* REG_CREATED_NEW_KEY */
    }
    *result = open_handle(path);
    return ERROR_SUCCESS;
}

int RegQueryValueExA(int hkey, const char *name, int reserved, int *type, char *data, int *size) {
    value_t *value = find_value(hkey, name);
    if (!value) return hkey < 1 || hkey > MAX_ITEMS || !handles[hkey - 1] ? ERROR_INVALID_HANDLE : ERROR_FILE_NOT_FOUND;
    if (type) *type = value->type;
    int room = size ? *size : 0;
    if (size) *size = value->size;
    if (!data) return ERROR_SUCCESS;
    if (room < value->size) return ERROR_MORE_DATA;
    memcpy(data, value->data, value->size);
    return ERROR_SUCCESS;
}

int RegSetValueExA(int hkey, const char *name, int reserved, int type, const char *data, int size) {
    value_t *value = find_value(hkey, name);
    if (!value) {
        if (hkey < 1 || hkey > MAX_ITEMS || !handles[hkey - 1]) return ERROR_INVALID_HANDLE;
        for (int i = 0; i < MAX_ITEMS && !value; i++) if (!values[i].key) value = &values[i];
        value->key = strdup(handles[hkey - 1]);
        value->name = strdup(name ? name : "");
    } else free(value->data);
    value->type = type;
    value->size = size;
    value->data = malloc(size > 0 ? size : 1);
    memcpy(value->data, data, size);
    return ERROR_SUCCESS;
}

int RegCloseKey(int hkey) {
    if (hkey < 1 || hkey > MAX_ITEMS || !handles[hkey - 1]) return ERROR_INVALID_HANDLE;
    free(handles[hkey - 1]);
    handles[hkey - 1] = NULL;
    return ERROR_SUCCESS;
}

/* Deletes a key that has no sub-keys, with its values. */
int RegDeleteKeyA(int hkey, const char *sub_key) {
    char *path = full_path(hkey, sub_key);
    if (!path) return ERROR_INVALID_HANDLE;
    int found = find_key(path);
    size_t length = strlen(path);
    for (int i = 0; i < MAX_ITEMS && found >= 0; i++)
        if (keys[i] && !strncasecmp(keys[i], path, length) && keys[i][length] == '\\') found = -1;
    if (found < 0) { free(path); return ERROR_FILE_NOT_FOUND; }
    for (int i = 0; i < MAX_ITEMS; i++)
        if (values[i].key && !strcasecmp(values[i].key, path)) {
            free(values[i].key); free(values[i].name); free(values[i].data);
            memset(&values[i], 0, sizeof values[i]);
        }
    free(keys[found]);
    keys[found] = NULL;
    free(path);
    return ERROR_SUCCESS;
}
