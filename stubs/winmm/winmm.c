/* Stand-in for the sound call of Windows' winmm.dll (PlaySoundA), which doesn't exist here.
 * DartPro's score caller declares it as
 *   Declare Ansi Function PlaySound Lib "winmm.dll" Alias "PlaySoundA"
 *       (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
 * and a Mono dllmap in DartPro.exe.config maps "winmm.dll" to this library. There is no sound
 * device: the call checks that the named file exists and is a WAV file (RIFF....WAVE), reports
 * itself on standard error as "PlaySound <file>" and returns 1 on success, 0 on failure. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

int32_t PlaySoundA(const char *name, int32_t module, int32_t flags)
{
    char header[12];
    char *path;
    FILE *file;
    size_t i, got = 0;

    (void)module;
    (void)flags;
    if (name == NULL)
        return 0;
    fprintf(stderr, "PlaySound %s\n", name);

    /* The names are Windows paths such as .\Media\060.wav, relative to the working folder. */
    path = strdup(name);
    if (path == NULL)
        return 0;
    for (i = 0; path[i] != '\0'; i++)
        if (path[i] == '\\')
            path[i] = '/';
    file = fopen(path, "rb");
    free(path);
    if (file == NULL) {
        fprintf(stderr, "PlaySound %s: no such file\n", name);
        return 0;
    }
    got = fread(header, 1, sizeof header, file);
    fclose(file);
    if (got != sizeof header || memcmp(header, "RIFF", 4) != 0 || memcmp(header + 8, "WAVE", 4) != 0) {
        fprintf(stderr, "PlaySound %s: not a WAV file\n", name);
        return 0;
    }
    return 1;
}
