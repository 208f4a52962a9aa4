/* Stand-in for the driver LQUGPlus_s.dll and for Windows' Sleep and GetAsyncKeyState */
#include <ctype.h>
#include <poll.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
static char *reply[31], found[100], seen[31];
static int bad(int address) { return (unsigned)address > 30; }
int Ginit(int address) {
	if (bad(address)) return -1;
	if (!seen[address]++) sprintf(found + strlen(found), " %d", address);
	return 0;
}
int Gwrite(int address, char **scpi) {
	if (bad(address)) return -1;
	free(reply[address]);
	reply[address] = strdup(*scpi);
	return 0;
}
char *Gread(int address) { return strdup(bad(address) || !reply[address] ? "" : reply[address]); }
char *Gquery(int address, char **scpi) { Gwrite(address, scpi); return Gread(address); }
char *GfindVB(void) { return strdup(found); }
double GetFWVersion(void) { return 1.0; }
int Gfilesave(int address, unsigned char mode, char **filename) {
	FILE *file;
	if (bad(address) || !(file = fopen(*filename, mode ? "a" : "w"))) return -1;
	fputs(reply[address] ? reply[address] : "", file);
	return fclose(file);
}
void Sleep(int milliseconds) { usleep(milliseconds * 1000u); }
unsigned short GetAsyncKeyState(int vKey) {
	struct pollfd input = {0, POLLIN};
	unsigned char key;
	return poll(&input, 1, 0) > 0 && read(0, &key, 1) == 1 && toupper(key) == vKey ? 0x8000 : 0;
}
