/* Stand-in for Windows' mpr.dll (drive mapping) and the file servers behind it, which this
 * machine lacks. Built as libmpr.so, which Mono loads for "mpr.dll".
 * MPR_ROOT names a folder that stands for the network: the share \\host\share\rest is the
 * folder MPR_ROOT/host/share/rest, and MPR_ROOT/users holds the accounts, one
 * "DOMAIN\user password" line each. A mapped local name such as Y: becomes the link
 * MPR_ROOT/Y: to its folder, and, when remembered as persistent, MPR_ROOT/persistent/Y: too. */
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_BAD_NETPATH 53
#define ERROR_ALREADY_ASSIGNED 85
#define ERROR_INVALID_PASSWORD 86
#define ERROR_NOT_CONNECTED 2250
#define CONNECT_UPDATE_PROFILE 1

typedef struct {
    int dwScope, dwType, dwDisplayType, dwUsage;
    char *lpLocalName, *lpRemoteName, *lpComment, *lpProvider;
} NETRESOURCE;

/* The path of dir/name under the root folder */
static void under_root(char *path, const char *dir, const char *name)
{
    snprintf(path, PATH_MAX, "%s/%s%s", getenv("MPR_ROOT"), dir, name);
}

static int account_known(const char *user, const char *password)
{
    char path[PATH_MAX], want[1024], line[1024];
    int found = 0;
    under_root(path, "", "users");
    snprintf(want, sizeof want, "%s %s", user, password ? password : "");
    FILE *users = fopen(path, "r");
    while (users && !found && fgets(line, sizeof line, users)) {
        line[strcspn(line, "\r\n")] = '\0';
        found = strcmp(line, want) == 0;
    }
    if (users)
        fclose(users);
    return found;
}

int WNetAddConnection2A(NETRESOURCE *resource, char *password, char *user, int flags)
{
    char folder[PATH_MAX], target[PATH_MAX], link[PATH_MAX];
    struct stat info;
    const char *remote = resource->lpRemoteName;
    while (*remote == '\\')
        remote++;
    under_root(folder, "", remote);
    for (char *c = folder; *c; c++)
        if (*c == '\\')
            *c = '/';
    if (stat(folder, &info) != 0 || !S_ISDIR(info.st_mode) || !realpath(folder, target))
        return ERROR_BAD_NETPATH;
    if (user && !account_known(user, password))
        return ERROR_INVALID_PASSWORD;
    under_root(link, "", resource->lpLocalName);
    if (symlink(target, link) != 0)
        return ERROR_ALREADY_ASSIGNED;
    if (flags & CONNECT_UPDATE_PROFILE) {
        under_root(link, "", "persistent");
        mkdir(link, 0755);
        under_root(link, "persistent/", resource->lpLocalName);
        symlink(target, link);
    }
    return 0;
}

int WNetCancelConnection2A(char *name, int flags, int force)
{
    char link[PATH_MAX];
    if (flags & CONNECT_UPDATE_PROFILE) {
        under_root(link, "persistent/", name);
        unlink(link);
    }
    under_root(link, "", name);
    return unlink(link) == 0 ? 0 : ERROR_NOT_CONNECTED;
}
