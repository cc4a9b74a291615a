/*
 * Stand-in for the RAS driver library FcSrasapiP.dll, which can't be had here.
 * It serves the six calls that the three programs make, reading the device's values from
 * the plain text file named by the environment variable FCSRAS_DEVICE, afresh at each call:
 *   temp T1 ... T8        temperatures, 0 to 255
 *   fan F1 ... F8         fan speeds, 0 to 65535
 *   mirror DRIVE STATUS   mirror status byte of a drive
 *   progress DRIVE PCT    copy or patrol progress of a drive
 * Each call answers 0 (FCSRASAPI_SUCCESS) or 1 (FCSRASAPI_DRVERR).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define FCSRASAPI_SUCCESS 0
#define FCSRASAPI_DRVERR 1

static int opened;

/* Finds the line that starts with key (and, where drive >= 0, names that drive) and reads
   count numbers from it. Answers 0 when the file holds such a line. */
static int read_line(const char *key, int drive, unsigned int *values, int count)
{
	const char *path = getenv("FCSRAS_DEVICE");
	char line[256];
	FILE *file;
	int found = 0;

	if (!opened || path == NULL || (file = fopen(path, "r")) == NULL)
		return FCSRASAPI_DRVERR;
	while (!found && fgets(line, sizeof line, file) != NULL) {
		char *word = strtok(line, " \t\r\n"), *number;
		int n = 0;

		if (word == NULL || strcmp(word, key) != 0)
			continue;
		if (drive >= 0 && ((number = strtok(NULL, " \t\r\n")) == NULL || atoi(number) != drive))
			continue;
		while (n < count && (number = strtok(NULL, " \t\r\n")) != NULL)
			values[n++] = (unsigned int)strtoul(number, NULL, 10);
		found = n == count;
	}
	fclose(file);
	return found ? FCSRASAPI_SUCCESS : FCSRASAPI_DRVERR;
}

int fcsoftrasOpenP(void)
{
	const char *path = getenv("FCSRAS_DEVICE");
	FILE *file = path != NULL ? fopen(path, "r") : NULL;

	if (file == NULL)
		return FCSRASAPI_DRVERR;
	fclose(file);
	opened = 1;
	return FCSRASAPI_SUCCESS;
}

int fcsoftrasCloseP(void)
{
	opened = 0;
	return FCSRASAPI_SUCCESS;
}

/* Temperature k goes to index k + 2. */
int fcsoftrasGetTempP(unsigned char **buffer)
{
	unsigned int temp[8];
	int k;

	if (read_line("temp", -1, temp, 8) != FCSRASAPI_SUCCESS)
		return FCSRASAPI_DRVERR;
	for (k = 0; k < 8; k++)
		(*buffer)[k + 2] = (unsigned char)temp[k];
	return FCSRASAPI_SUCCESS;
}

/* Fan k goes low byte first to indexes 2k + 1 and 2k + 2. */
int fcsoftrasGetFanP(unsigned char **buffer)
{
	unsigned int fan[8];
	int k;

	if (read_line("fan", -1, fan, 8) != FCSRASAPI_SUCCESS)
		return FCSRASAPI_DRVERR;
	for (k = 0; k < 8; k++) {
		(*buffer)[2 * k + 1] = (unsigned char)(fan[k] & 0xFF);
		(*buffer)[2 * k + 2] = (unsigned char)(fan[k] >> 8);
	}
	return FCSRASAPI_SUCCESS;
}

/* The drive's status byte goes to index 0. */
int fcsoftrasGetMirrorStatusP(unsigned char drive, unsigned char **buffer)
{
	unsigned int status;

	if (read_line("mirror", drive, &status, 1) != FCSRASAPI_SUCCESS)
		return FCSRASAPI_DRVERR;
	(*buffer)[0] = (unsigned char)status;
	return FCSRASAPI_SUCCESS;
}

int fcsoftrasGetMirrorReconProgressP(unsigned char drive, unsigned char *progress)
{
	unsigned int percent;

	if (read_line("progress", drive, &percent, 1) != FCSRASAPI_SUCCESS)
		return FCSRASAPI_DRVERR;
	*progress = (unsigned char)percent;
	return FCSRASAPI_SUCCESS;
}
