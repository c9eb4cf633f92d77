/* Stand-in for the game: a process named haloce that holds, at the addresses CamFlyer reads
   and writes, the camera (X +0, Y +4, Z +8, X vec +12, Y vec +16, FoV +24 from 0x6473D4), the
   controls flag (0x403FD676) and the video-settings flag (0x6BD096), all 4-byte floats.
   Usage: haloce [x y z xvec yvec fov]. Each such line on standard input sets the camera anew.
   Whenever the camera or a flag changes, a line "x y z xvec yvec fov controls video" is
   printed on standard output. */
#define _GNU_SOURCE
#include <poll.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/mman.h>
#include <sys/prctl.h>

static char *map(unsigned long address)
{
    void *page = (void *)(address & ~0xfffUL);

    if (mmap(page, 4096, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS | MAP_FIXED_NOREPLACE, -1, 0) != page) {
        perror("haloce: mmap");
        exit(1);
    }
    return (char *)address;
}

static void set_camera(char *camera, const char *text)
{
    float v[6];

    if (sscanf(text, "%f %f %f %f %f %f", &v[0], &v[1], &v[2], &v[3], &v[4], &v[5]) == 6) {
        memcpy(camera, v, 5 * sizeof(float));
        memcpy(camera + 24, &v[5], sizeof(float));
    }
}

int main(int argc, char **argv)
{
    char *camera = map(0x6473D4), *controls = map(0x403FD676), *video = map(0x6BD096);
    float now[8], shown[8];
    char line[256] = "";
    struct pollfd input = { 0, POLLIN };
    int i;

    prctl(PR_SET_PTRACER, PR_SET_PTRACER_ANY);
    for (i = 1; i < argc && i <= 6; i++)
        strcat(strncat(line, argv[i], 32), " ");
    set_camera(camera, line);
    memset(shown, 0xff, sizeof shown);
    for (;;) {
        if (poll(&input, 1, 1) > 0) {
            if (fgets(line, sizeof line, stdin))
                set_camera(camera, line);
            else
                input.fd = -1;
        }
        memcpy(now, camera, 5 * sizeof(float));
        memcpy(&now[5], camera + 24, sizeof(float));
        memcpy(&now[6], controls, sizeof(float));
        memcpy(&now[7], video, sizeof(float));
        if (memcmp(now, shown, sizeof now)) {
            memcpy(shown, now, sizeof now);
            for (i = 0; i < 8; i++)
                printf(i < 7 ? "%g " : "%g\n", now[i]);
            fflush(stdout);
        }
    }
}
