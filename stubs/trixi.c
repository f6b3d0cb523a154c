/* Stand-in for TRIXI.dll, the IPS server's Windows client library, which can't be had here.
   Built as libTRIXI.so, it holds only what Form1 calls. It keeps one TCP connection to the
   server (stubs/ipsserver.py) and speaks its plain lines: "W id value", "R id" and "P" (alive). */
#define _GNU_SOURCE
#include <netdb.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

static int sock = -1;

static void drop(void)
{
    if (sock >= 0)
        close(sock);
    sock = -1;
}

/* Sends one request line and reads the server's one reply line; on failure drops the connection. */
static int request(const char *line, char *reply, size_t size)
{
    size_t n = 0;
    char c;
    if (sock >= 0 && send(sock, line, strlen(line), MSG_NOSIGNAL) >= 0)
        while (recv(sock, &c, 1, 0) == 1) {
            if (c == '\n') {
                reply[n] = 0;
                return 1;
            }
            if (n + 1 < size)
                reply[n++] = c;
        }
    drop();
    return 0;
}

/* Connects to the server at IP and Port, in place of any earlier connection. */
int Connect(const char *IP, int Port)
{
    struct addrinfo hints = {0}, *found;
    char service[16];
    drop();
    hints.ai_socktype = SOCK_STREAM;
    snprintf(service, sizeof service, "%d", Port);
    if (getaddrinfo(IP, service, &hints, &found) != 0)
        return 0;
    sock = socket(found->ai_family, SOCK_STREAM, 0);
    if (sock >= 0 && connect(sock, found->ai_addr, found->ai_addrlen) != 0)
        drop();
    freeaddrinfo(found);
    return sock >= 0;
}

int IsOnline(void)
{
    char reply[8];
    return request("P\n", reply, sizeof reply) && strcmp(reply, "OK") == 0;
}

int WriteString(int VariableID, const char *Value)
{
    char *line, reply[8];
    int stored;
    if (asprintf(&line, "W %d %s\n", VariableID, Value) < 0)
        return 0;
    stored = request(line, reply, sizeof reply) && strcmp(reply, "OK") == 0;
    free(line);
    return stored;
}

/* The caller frees the returned string. */
char *ReadString(int VariableID)
{
    char line[32], reply[65536];
    snprintf(line, sizeof line, "R %d\n", VariableID);
    if (!request(line, reply, sizeof reply))
        reply[0] = 0;
    return strdup(reply);
}
