/* Stand-in for TRIXI.dll, the client library that Form1 calls through DllImport; the real one is a
   Windows DLL that can't be had here. Built with gcc into libTRIXI.so, which Mono loads for "TRIXI.dll".
   It talks to the server stand-in (TrixiServer.vb) in plain text lines over TCP: a request such as
   "READ integer 12" is answered "OK <text>" or "ERR"; before the answer the server may push
   "UPDATE|CHANGE <ID> <time> <value>" lines, which go to the callbacks on the calling thread. */
#define _GNU_SOURCE
#include <arpa/inet.h>
#include <locale.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

typedef void (*SimpleVarCallback)(int id);
typedef void (*VarCallback)(int id, double time, const char *value);

static int sock = -1;
static char received[65536];
static size_t filled, used;
static FILE *debugFile;
static int msgSink;
static SimpleVarCallback simpleVarCallback;
static VarCallback varChangeCallback, varUpdateCallback;

static void logLine(const char *format, ...) {
    va_list args;
    if (!debugFile) return;
    va_start(args, format);
    vfprintf(debugFile, format, args);
    va_end(args);
    fputc('\n', debugFile);
    fflush(debugFile);
}

static void closeConnection(void) {
    if (sock >= 0) close(sock);
    sock = -1;
    filled = used = 0;
}

/* The next line from the server, without its end; NULL where the connection is gone. */
static char *readLine(void) {
    char *end;
    memmove(received, received + used, filled -= used);
    used = 0;
    while (!(end = memchr(received, '\n', filled))) {
        ssize_t n = filled < sizeof received ? recv(sock, received + filled, sizeof received - filled, 0) : -1;
        if (n <= 0) {
            closeConnection();
            return NULL;
        }
        filled += n;
    }
    *end = 0;
    used = end + 1 - received;
    return received;
}

static void deliver(char *message) {
    char *value;
    int change = strncmp(message, "CHANGE ", 7) == 0, id;
    double time;
    if (msgSink) logLine("Message: %s", message);
    if (!change && strncmp(message, "UPDATE ", 7) != 0) return;
    id = strtol(message + 7, &value, 10);
    time = strtod(value, &value);
    value += *value == ' ';
    if (change && simpleVarCallback) simpleVarCallback(id);
    if (change && varChangeCallback) varChangeCallback(id, time, value);
    if (!change && varUpdateCallback) varUpdateCallback(id, time, value);
}

/* Sends one request and returns the text of the server's answer, or NULL where there is no
   connection or the server refuses. */
static char *request(const char *format, ...) {
    static char line[4096];
    static locale_t numbers;
    va_list args;
    char *answer;
    int n;
    if (!numbers) numbers = newlocale(LC_ALL_MASK, "C", (locale_t)0);
    uselocale(numbers); /* numbers on the wire and in the log are written and read with a point */
    if (sock < 0) return NULL;
    va_start(args, format);
    n = vsnprintf(line, sizeof line - 1, format, args);
    va_end(args);
    n = n < (int)sizeof line - 1 ? n : (int)sizeof line - 2;
    line[n++] = '\n';
    if (send(sock, line, n, MSG_NOSIGNAL) != n) {
        closeConnection();
        return NULL;
    }
    while ((answer = readLine()) && strncmp(answer, "OK", 2) != 0 && strcmp(answer, "ERR") != 0)
        deliver(answer);
    if (!answer || answer[0] == 'E') return NULL;
    return answer + (answer[2] ? 3 : 2);
}

int Connect(const char *ip, int port) {
    struct sockaddr_in address = {0};
    int result;
    closeConnection();
    address.sin_family = AF_INET;
    address.sin_port = htons(port);
    sock = socket(AF_INET, SOCK_STREAM, 0);
    result = inet_pton(AF_INET, ip, &address.sin_addr) == 1 &&
             connect(sock, (struct sockaddr *)&address, sizeof address) == 0;
    if (!result) closeConnection();
    logLine("Connect(%s, %d) = %d", ip, port, result);
    return result;
}

int Disconnect(void) {
    int result = sock >= 0;
    closeConnection();
    logLine("Disconnect() = %d", result);
    return result;
}

int IsOnline(void) {
    int result = request("PING") != NULL;
    logLine("IsOnline() = %d", result);
    return result;
}

int WriteString(int id, const char *value) {
    int result = request("WRITE string %d %s", id, value) != NULL;
    logLine("WriteString(%d, %s) = %d", id, value, result);
    return result;
}

int WriteInteger(int id, int value) {
    int result = request("WRITE integer %d %d", id, value) != NULL;
    logLine("WriteInteger(%d, %d) = %d", id, value, result);
    return result;
}

int WriteFloat(int id, double value) {
    int result = request("WRITE float %d %.17g", id, value) != NULL;
    logLine("WriteFloat(%d, %.17g) = %d", id, value, result);
    return result;
}

int WriteBoolean(int id, int value) {
    int result = request("WRITE boolean %d %s", id, value ? "True" : "False") != NULL;
    logLine("WriteBoolean(%d, %d) = %d", id, value, result);
    return result;
}

/* The marshaler copies the returned text and frees it with free(). */
char *ReadString(int id) {
    char *value = request("READ string %d", id);
    logLine("ReadString(%d) = %s", id, value ? value : "");
    return strdup(value ? value : "");
}

int ReadInteger(int id) {
    char *value = request("READ integer %d", id);
    int result = value ? atoi(value) : 0;
    logLine("ReadInteger(%d) = %d", id, result);
    return result;
}

double ReadFloat(int id) {
    char *value = request("READ float %d", id);
    double result = value ? strtod(value, NULL) : 0;
    logLine("ReadFloat(%d) = %.17g", id, result);
    return result;
}

int ReadBoolean(int id) {
    char *value = request("READ boolean %d", id);
    int result = value && strcmp(value, "True") == 0;
    logLine("ReadBoolean(%d) = %d", id, result);
    return result;
}

int RunScript(int id) {
    int result = request("RUN %d", id) != NULL;
    logLine("RunScript(%d) = %d", id, result);
    return result;
}

int GetScriptIDByName(const char *name, int parentId) {
    char *value = request("FIND script %d %s", parentId, name);
    int result = value ? atoi(value) : 0;
    logLine("GetScriptIDByName(%s, %d) = %d", name, parentId, result);
    return result;
}

int GetVariableIDByName(const char *name, int parentId) {
    char *value = request("FIND variable %d %s", parentId, name);
    int result = value ? atoi(value) : 0;
    logLine("GetVariableIDByName(%s, %d) = %d", name, parentId, result);
    return result;
}

void WriteDebugFile(const char *path, int sink) {
    if (debugFile) fclose(debugFile);
    debugFile = fopen(path, "a");
    msgSink = sink;
    logLine("WriteDebugFile(%s, %d)", path, sink);
}

int VariableExists(int id) {
    int result = request("EXISTS variable %d", id) != NULL;
    logLine("VariableExists(%d) = %d", id, result);
    return result;
}

int ScriptExists(int id) {
    int result = request("EXISTS script %d", id) != NULL;
    logLine("ScriptExists(%d) = %d", id, result);
    return result;
}

void SetSimpleVarCallback(SimpleVarCallback callback) {
    simpleVarCallback = callback;
    logLine("SetSimpleVarCallback()");
}

void SetVarChangeCallback(VarCallback callback) {
    varChangeCallback = callback;
    logLine("SetVarChangeCallback()");
}

void SetVarUpdateCallback(VarCallback callback) {
    varUpdateCallback = callback;
    logLine("SetVarUpdateCallback()");
}
