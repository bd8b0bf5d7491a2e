/* Stand-in for the 4-channel LED light-source controller on its RS-232 line. It opens a
 * pseudo-terminal, links it as a serial port (default /dev/ttyS20) and answers the program's
 * commands, keeping each channel's brightness, trigger time and on/off state. Each line received
 * is printed as "< line" and each reply as "> reply". */
#define _GNU_SOURCE
#include <fcntl.h>
#include <signal.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <termios.h>
#include <unistd.h>

static const char *link_path = "/dev/ttyS20";
static int brightness[5], trigger[5], light[5];

static void reset(void)
{
    for (int ch = 1; ch <= 4; ch++) { brightness[ch] = 255; trigger[ch] = 100; light[ch] = 0; }
}

static void stop(int sig)
{
    (void)sig;
    unlink(link_path);
    _exit(0);
}

/* Channel digit of a field "<ch>" or "C<ch>", or 0 when it is not 1 to 4. */
static int channel(const char *field)
{
    int ch = atoi(field[0] == 'C' ? field + 1 : field);
    return ch >= 1 && ch <= 4 ? ch : 0;
}

static void answer(char *line, char *reply)
{
    char *f[6] = {0};
    char copy[256];
    int n = 0, ch;
    snprintf(copy, sizeof copy, "%s", line);
    for (char *p = strtok(copy, ","); p && n < 6; p = strtok(NULL, ",")) f[n++] = p;
    if (n == 0) { strcpy(reply, "ERR"); return; }
    if (strcmp(f[0], "LMD") == 0 && n >= 2) {
        ch = n >= 4 ? channel(f[3]) : 0;
        if (strcmp(f[1], "GLUM") == 0 && ch)
            sprintf(reply, "LMD,GLUM,%s,C%d,%03d", f[2], ch, brightness[ch]);
        else if (strcmp(f[1], "GTIM") == 0 && ch)
            sprintf(reply, "LMD,GTIM,%s,C%d,%03d", f[2], ch, trigger[ch]);
        else if (strcmp(f[1], "4SLN") == 0 || strcmp(f[1], "4SLF") == 0) {
            for (ch = 1; ch <= 4; ch++)
                if (n >= 4 && f[3][ch - 1] == '1') light[ch] = f[1][2] == 'N';
            strcpy(reply, f[1]);
        } else if (strcmp(f[1], "RSTPT") == 0) { reset(); strcpy(reply, "RSTPT"); }
        else if (strcmp(f[1], "SAVE") == 0) strcpy(reply, "SAVE");
        else strcpy(reply, "ERR");
        return;
    }
    ch = n >= 3 ? channel(f[2]) : 0;
    if ((strcmp(f[0], "SSW") == 0 || strcmp(f[0], "STR") == 0) && ch && n >= 4) {
        int value = atoi(f[3]);
        if (f[0][1] == 'S' && value <= 255) brightness[ch] = value;
        else if (f[0][1] == 'T' && value <= 999) trigger[ch] = value;
        else { strcpy(reply, "ERR"); return; }
        strcpy(reply, f[0]);
    } else if ((strcmp(f[0], "SLN") == 0 || strcmp(f[0], "SLF") == 0) && ch) {
        light[ch] = f[0][2] == 'N';
        strcpy(reply, f[0]);
    } else if (strcmp(f[0], "TRWHP") == 0 && ch) sprintf(reply, "TRWHP,C%d,%03d", ch, trigger[ch]);
    else if (strcmp(f[0], "RSTAT") == 0) strcpy(reply, "RSTAT");
    else if (strcmp(f[0], "GT") == 0) strcpy(reply, "GT,25");
    else if (strcmp(f[0], "SAC") == 0) strcpy(reply, "SAC");
    else strcpy(reply, "ERR");
}

int main(int argc, char **argv)
{
    char line[256], reply[300], c;
    size_t len = 0;
    struct termios raw;
    int master = posix_openpt(O_RDWR | O_NOCTTY), slave;
    if (argc > 1) link_path = argv[1];
    if (master < 0 || grantpt(master) || unlockpt(master)) { perror("pty"); return 1; }
    /* Held open so the line stays up while the program closes and reopens the port. */
    slave = open(ptsname(master), O_RDWR | O_NOCTTY);
    tcgetattr(slave, &raw);
    cfmakeraw(&raw);
    tcsetattr(slave, TCSANOW, &raw);
    unlink(link_path);
    if (symlink(ptsname(master), link_path)) { perror(link_path); return 1; }
    signal(SIGTERM, stop);
    signal(SIGINT, stop);
    setvbuf(stdout, NULL, _IOLBF, 0);
    printf("controller on %s\n", link_path);
    reset();
    while (read(master, &c, 1) == 1) {
        if (c == '\r') continue;
        if (c != '\n') { if (len < sizeof line - 1) line[len++] = c; continue; }
        line[len] = 0;
        len = 0;
        answer(line, reply);
        printf("< %s\n> %s\n", line, reply);
        strcat(reply, "\r\n");
        write(master, reply, strlen(reply));
    }
    stop(0);
    return 0;
}
