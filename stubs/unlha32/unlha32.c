/*
 * Stand-in for the Windows DLL unlha32.dll: the four functions that getZip's frmPref declares,
 * extracting LZH archives with Debian's liblhasa. Backslashes in paths become slashes.
 */
#include <stdlib.h>
#include <string.h>
#include <lhasa.h>

static int running = 0;

static void to_slashes(char *s)
{
	for (; *s; s++)
		if (*s == '\\')
			*s = '/';
}

/* Version 1.00 of this stand-in. */
unsigned short UnlhaGetVersion(void)
{
	return 100;
}

/* True only while Unlha extracts. */
int UnlhaGetRunning(void)
{
	return running;
}

/* True when the file opens as an LZH archive with at least one entry; mode is ignored. */
int UnlhaCheckArchive(const char *file_name, int mode)
{
	char *path = strdup(file_name);
	LHAInputStream *stream;
	LHAReader *reader;
	int ok = 0;

	to_slashes(path);
	stream = lha_input_stream_from(path);
	if (stream != NULL) {
		reader = lha_reader_new(stream);
		ok = lha_reader_next_file(reader) != NULL;
		lha_reader_free(reader);
		lha_input_stream_free(stream);
	}
	free(path);
	return ok;
}

/* Splits the next word of a command line, a word in double quotes keeping its spaces. */
static char *next_word(char **line)
{
	char *word;

	while (**line == ' ')
		(*line)++;
	if (**line == '\0')
		return NULL;
	if (**line == '"') {
		word = ++(*line);
		*line += strcspn(*line, "\"");
	} else {
		word = *line;
		*line += strcspn(*line, " ");
	}
	if (**line != '\0')
		*(*line)++ = '\0';
	return word;
}

/* "x <archive> <folder>\ *": extracts every entry of the archive into the folder; 0 on success. */
int Unlha(int hwnd, const char *cmd_line, char *output, int size)
{
	char *line = strdup(cmd_line), *rest = line;
	char *command, *archive, *folder, *target;
	LHAInputStream *stream;
	LHAReader *reader;
	LHAFileHeader *header;
	int ret = 1;

	to_slashes(line);
	command = next_word(&rest);
	archive = next_word(&rest);
	folder = next_word(&rest);
	if (command == NULL || strcmp(command, "x") != 0 || archive == NULL || folder == NULL
	    || (stream = lha_input_stream_from(archive)) == NULL) {
		free(line);
		return ret;
	}

	running = 1;
	reader = lha_reader_new(stream);
	ret = 0;
	while ((header = lha_reader_next_file(reader)) != NULL) {
		if (header->filename == NULL)
			continue;  /* a folder entry */
		target = malloc(strlen(folder) + strlen(header->filename) + 2);
		strcpy(target, folder);
		if (target[strlen(target) - 1] != '/')
			strcat(target, "/");
		strcat(target, header->filename);
		if (!lha_reader_extract(reader, target, NULL, NULL))
			ret = 1;
		free(target);
	}
	lha_reader_free(reader);
	lha_input_stream_free(stream);
	running = 0;
	free(line);
	return ret;
}
