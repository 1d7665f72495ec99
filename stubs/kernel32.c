/* Stand-in for kernel32's GetDriveTypeA (a Windows DLL), built to libkernel32.so beside CDDB.exe.
   A folder named in CDDB_CDROM (several allowed, separated by ':') stands in for a CD in a drive
   and answers DRIVE_CDROM; so does a mounted ISO 9660 file system. Any other existing path is a
   fixed drive, and a path that does not exist has no root directory. */
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/vfs.h>

#define DRIVE_NO_ROOT_DIR 1
#define DRIVE_FIXED 3
#define DRIVE_CDROM 5
#define ISOFS_SUPER_MAGIC 0x9660

static size_t trimmed_length(const char *path, size_t length)
{
  while (length > 1 && (path[length - 1] == '/' || path[length - 1] == '\\')) length--;
  return length;
}

int GetDriveTypeA(const char *path)
{
  struct stat st;
  struct statfs fs;
  const char *list = getenv("CDDB_CDROM");
  size_t length;

  if (path == NULL || stat(path, &st) != 0 || !S_ISDIR(st.st_mode)) return DRIVE_NO_ROOT_DIR;
  length = trimmed_length(path, strlen(path));
  while (list != NULL && *list != '\0') {
    const char *end = strchr(list, ':');
    size_t entry = end ? (size_t)(end - list) : strlen(list);
    if (entry > 0 && trimmed_length(list, entry) == length && strncmp(list, path, length) == 0) return DRIVE_CDROM;
    list = end ? end + 1 : NULL;
  }
  if (statfs(path, &fs) == 0 && fs.f_type == ISOFS_SUPER_MAGIC) return DRIVE_CDROM;
  return DRIVE_FIXED;
}
