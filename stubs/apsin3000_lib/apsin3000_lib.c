/*
 * Stand-in for the signal generator's driver libraries apsin3000_lib.dll and uploader.dll.
 * Both libapsin3000_lib.so and libuploader.so are built from this file (see Makefile).
 * Only the functions the program calls are here; they were written from the callers in src/
 * (APSINcomm.vb, AsyncTask.vb, APSINGui.*.vb) and talk to stubs/APSINDevice over real sockets.
 *
 * Wire form (TCP, port 18, shared with stubs/APSINDevice):
 *   - Commands and replies are lines ending with "\n". apsin_sock_gets keeps the "\n".
 *   - File block: '#', one digit n, the length in n decimal digits, then that many bytes and
 *     nothing after them. An empty file is "#10".
 *   - assemble_command: one line "@<identifier>" or "@<identifier> <text>".
 *       6, 7, 12: text sent, one reply line ("OK", or "ERR ..." on failure).
 *       8: "@8", then the file as a block, one reply line.
 *       9: "@9", the device answers with a block, written to the file.
 *       13: "@13", one reply line (the AD value).
 *       11 and 17: "@11" / "@17" only, nothing is read here.
 *   - xmem: one line "xmem=<modus>,<nr>,<data>/" and one reply line; for modus 4 the reply is
 *     "f?p?f?p?...?f?p/" (10 slots, " " for an empty field), returned without its "\n".
 *   - loader: its own connection, "rcmfw/" then the file as a block, one reply line.
 * Discovery (UDP, port 18): the datagram "find/" goes to each address in the environment
 * variable APSIN_DISCOVERY_HOSTS (comma-separated, default "127.0.0.1"); each device answers
 * with one record mac?ip?mask?gate?id?dhcp?SN?version\
 *
 * Paths arrive as .NET byte arrays without a terminator: under 64-bit Mono the element count
 * is the 32-bit word 8 bytes before the first element. Backslashes in paths become "/".
 * Strings (Declare Auto) arrive as UTF-8; a returned string is malloc'd (Mono frees it).
 */
#include <errno.h>
#include <fcntl.h>
#include <netdb.h>
#include <netinet/in.h>
#include <netinet/tcp.h>
#include <poll.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <sys/types.h>
#include <time.h>
#include <unistd.h>

#define VI_SUCCESS 0
#define VI_ERROR_SYSTEM_ERROR (-1073807360)
#define VI_ERROR_TMO (-1073807339)
#define VI_ERROR_CONN_LOST (-1073807194)

#define APSIN_PORT 18
#define STRINGIZE(x) #x
#define TO_STRING(x) STRINGIZE(x)

static volatile unsigned int tmo_ms = 3000;
/* The comm worker and the UI thread may both call in: one call at a time. */
static pthread_mutex_t io_lock = PTHREAD_MUTEX_INITIALIZER;

static long long now_ms(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (long long)ts.tv_sec * 1000 + ts.tv_nsec / 1000000;
}

/* 1 when fd is ready for ev (or has an error to report), 0 on timeout. */
static int wait_fd(int fd, short ev, long long deadline)
{
    for (;;) {
        long long left = deadline - now_ms();
        struct pollfd p;
        int r;
        if (left < 0)
            left = 0;
        p.fd = fd;
        p.events = ev;
        p.revents = 0;
        r = poll(&p, 1, (int)left);
        if (r > 0)
            return 1;
        if (r == 0)
            return 0;
        if (errno != EINTR)
            return 1;
    }
}

static int send_all(int fd, const void *buf, size_t n)
{
    size_t done = 0;
    long long deadline = now_ms() + tmo_ms;
    if (fd < 0)
        return VI_ERROR_CONN_LOST;
    while (done < n) {
        ssize_t r;
        if (!wait_fd(fd, POLLOUT, deadline))
            return VI_ERROR_TMO;
        r = send(fd, (const char *)buf + done, n - done, MSG_NOSIGNAL);
        if (r < 0) {
            if (errno == EINTR || errno == EAGAIN)
                continue;
            return VI_ERROR_CONN_LOST;
        }
        done += (size_t)r;
        deadline = now_ms() + tmo_ms;
    }
    return VI_SUCCESS;
}

static int send_str(int fd, const char *s)
{
    return send_all(fd, s, strlen(s));
}

/* Reads 1..n bytes. */
static int recv_some(int fd, char *buf, size_t n, size_t *got)
{
    long long deadline = now_ms() + tmo_ms;
    if (fd < 0)
        return VI_ERROR_CONN_LOST;
    for (;;) {
        ssize_t r;
        if (!wait_fd(fd, POLLIN, deadline))
            return VI_ERROR_TMO;
        r = recv(fd, buf, n, 0);
        if (r > 0) {
            *got = (size_t)r;
            return VI_SUCCESS;
        }
        if (r == 0)
            return VI_ERROR_CONN_LOST;
        if (errno == EINTR || errno == EAGAIN)
            continue;
        return VI_ERROR_CONN_LOST;
    }
}

static int recv_exact(int fd, char *buf, size_t n)
{
    size_t done = 0;
    while (done < n) {
        size_t got;
        int st = recv_some(fd, buf + done, n - done, &got);
        if (st != VI_SUCCESS)
            return st;
        done += got;
    }
    return VI_SUCCESS;
}

/* One line, "\n" kept, at most count bytes. Reads byte by byte, so nothing is buffered here. */
static int read_line(int fd, char *buf, int count, int *n)
{
    *n = 0;
    while (*n < count) {
        size_t got;
        int st = recv_some(fd, buf + *n, 1, &got);
        if (st != VI_SUCCESS)
            return st;
        if (buf[(*n)++] == '\n')
            break;
    }
    return VI_SUCCESS;
}

/* Reads and drops the rest of a line. */
static int skip_line(int fd)
{
    char c = 0;
    while (c != '\n') {
        int st = recv_exact(fd, &c, 1);
        if (st != VI_SUCCESS)
            return st;
    }
    return VI_SUCCESS;
}

static char *bytes_to_str(const unsigned char *bytes, int is_path)
{
    int32_t n = 0;
    char *s;
    int i;
    if (bytes != NULL)
        n = *(const int32_t *)(bytes - 8);
    s = malloc((size_t)n + 1);
    if (s == NULL)
        return NULL;
    if (n > 0)
        memcpy(s, bytes, (size_t)n);
    s[n] = 0;
    if (is_path)
        for (i = 0; i < n; i++)
            if (s[i] == '\\')
                s[i] = '/';
    return s;
}

static char *path_from_str(const char *str)
{
    char *s = strdup(str != NULL ? str : "");
    char *p;
    for (p = s; p != NULL && *p; p++)
        if (*p == '\\')
            *p = '/';
    return s;
}

/* Sends the file as one block. A file that cannot be read goes as an empty block, so the
 * device still gets its block and answers; the result is then VI_ERROR_SYSTEM_ERROR. */
static int send_block(int fd, const char *path, double *progress)
{
    FILE *f = fopen(path, "rb");
    char *data = NULL;
    long len = 0;
    long done = 0;
    char head[32];
    int st;
    int readerr = 0;

    if (progress != NULL)
        *progress = 0;
    if (f != NULL && fseek(f, 0, SEEK_END) == 0 && (len = ftell(f)) >= 0 && fseek(f, 0, SEEK_SET) == 0) {
        data = malloc((size_t)len + 1);
        if (data == NULL || fread(data, 1, (size_t)len, f) != (size_t)len)
            readerr = 1;
    } else {
        readerr = 1;
    }
    if (f != NULL)
        fclose(f);
    if (readerr)
        len = 0;

    snprintf(head, sizeof head, "%ld", len);
    snprintf(head, sizeof head, "#%d%ld", (int)strlen(head), len);
    st = send_str(fd, head);
    while (st == VI_SUCCESS && done < len) {
        long chunk = len - done > 4096 ? 4096 : len - done;
        st = send_all(fd, data + done, (size_t)chunk);
        done += chunk;
        if (progress != NULL)
            *progress = (double)done / (double)len;
    }
    free(data);
    if (st == VI_SUCCESS && progress != NULL)
        *progress = 1;
    if (st == VI_SUCCESS && readerr)
        st = VI_ERROR_SYSTEM_ERROR;
    return st;
}

/* Receives one block into f (may be NULL: the block is still read, so the stream stays in
 * step). Anything other than a block is read to its line end and gives an error. */
static int recv_block(int fd, FILE *f, int *bytes, int *lines)
{
    char c;
    char digits[10];
    char buf[4096];
    int nd, i;
    long len = 0, done = 0;
    int st = recv_exact(fd, &c, 1);

    if (bytes != NULL)
        *bytes = 0;
    if (lines != NULL)
        *lines = 0;
    if (st != VI_SUCCESS)
        return st;
    if (c != '#') {
        if (c != '\n' && (st = skip_line(fd)) != VI_SUCCESS)
            return st;
        return VI_ERROR_SYSTEM_ERROR;
    }
    st = recv_exact(fd, &c, 1);
    if (st != VI_SUCCESS)
        return st;
    nd = c - '0';
    if (nd < 1 || nd > 9)
        return VI_ERROR_SYSTEM_ERROR;
    st = recv_exact(fd, digits, (size_t)nd);
    if (st != VI_SUCCESS)
        return st;
    for (i = 0; i < nd; i++)
        len = len * 10 + (digits[i] - '0');
    while (done < len) {
        size_t got;
        size_t want = (size_t)(len - done > (long)sizeof buf ? (long)sizeof buf : len - done);
        st = recv_some(fd, buf, want, &got);
        if (st != VI_SUCCESS)
            return st;
        if (f != NULL)
            fwrite(buf, 1, got, f);
        done += (long)got;
        if (bytes != NULL)
            *bytes = (int)done;
        if (lines != NULL)
            for (i = 0; i < (int)got; i++)
                if (buf[i] == '\n')
                    (*lines)++;
    }
    return VI_SUCCESS;
}

int open_connection(const char *ip_address, int length, int port, int flag)
{
    struct addrinfo hints, *res = NULL;
    char serv[16];
    int fd, err = 0, one = 1;
    socklen_t errlen = sizeof err;

    (void)length;
    (void)flag;
    if (ip_address == NULL)
        return -1;
    memset(&hints, 0, sizeof hints);
    hints.ai_socktype = SOCK_STREAM;
    hints.ai_flags = AI_NUMERICHOST | AI_NUMERICSERV;
    snprintf(serv, sizeof serv, "%d", port);
    if (getaddrinfo(ip_address, serv, &hints, &res) != 0)
        return -1;
    fd = socket(res->ai_family, SOCK_STREAM, 0);
    if (fd < 0) {
        freeaddrinfo(res);
        return -1;
    }
    fcntl(fd, F_SETFL, fcntl(fd, F_GETFL) | O_NONBLOCK);
    if (connect(fd, res->ai_addr, res->ai_addrlen) != 0) {
        if (errno != EINPROGRESS || !wait_fd(fd, POLLOUT, now_ms() + tmo_ms)
            || getsockopt(fd, SOL_SOCKET, SO_ERROR, &err, &errlen) != 0 || err != 0) {
            close(fd);
            freeaddrinfo(res);
            return -1;
        }
    }
    freeaddrinfo(res);
    fcntl(fd, F_SETFL, fcntl(fd, F_GETFL) & ~O_NONBLOCK);
    setsockopt(fd, IPPROTO_TCP, TCP_NODELAY, &one, sizeof one);
    return fd;
}

int close_connection(int sock_id)
{
    if (sock_id < 0)
        return 0;
    return close(sock_id) == 0 ? 0 : -1;
}

int togglecode(int x)
{
    (void)x;
    return 0;
}

void setVI_ATTR_TMO_VALUE(unsigned int val)
{
    tmo_ms = val;
}

int clearbuf(int sock_id)
{
    char junk[1024];
    pthread_mutex_lock(&io_lock);
    while (sock_id >= 0 && recv(sock_id, junk, sizeof junk, MSG_DONTWAIT) > 0)
        ;
    pthread_mutex_unlock(&io_lock);
    return 0;
}

int apsin_sock_puts(int sock_id, const unsigned char *buf, int count, int *retCount)
{
    int st;
    pthread_mutex_lock(&io_lock);
    st = send_all(sock_id, buf, count > 0 ? (size_t)count : 0);
    pthread_mutex_unlock(&io_lock);
    if (retCount != NULL)
        *retCount = st == VI_SUCCESS ? count : 0;
    return st;
}

int apsin_sock_gets(int sock_id, unsigned char *buf, int count, int *retCount)
{
    int st, n = 0;
    pthread_mutex_lock(&io_lock);
    st = read_line(sock_id, (char *)buf, count, &n);
    pthread_mutex_unlock(&io_lock);
    if (retCount != NULL)
        *retCount = n;
    return st;
}

int apsin_sock_putfile(int sock_id, const unsigned char *path, double *progress)
{
    char *p = bytes_to_str(path, 1);
    int st;
    pthread_mutex_lock(&io_lock);
    st = send_block(sock_id, p != NULL ? p : "", progress);
    pthread_mutex_unlock(&io_lock);
    free(p);
    return st;
}

int apsin_sock_getfile(int sock_id, const unsigned char *path, int *bytes, int *lines)
{
    char *p = bytes_to_str(path, 1);
    FILE *f = p != NULL ? fopen(p, "wb") : NULL;
    int st;
    pthread_mutex_lock(&io_lock);
    st = recv_block(sock_id, f, bytes, lines);
    pthread_mutex_unlock(&io_lock);
    if (f != NULL) {
        if (fclose(f) != 0 && st == VI_SUCCESS)
            st = VI_ERROR_SYSTEM_ERROR;
    } else if (st == VI_SUCCESS) {
        st = VI_ERROR_SYSTEM_ERROR;
    }
    free(p);
    return st;
}

int apsin_sock_sendbinary(int sock_id, const unsigned char *path)
{
    return apsin_sock_putfile(sock_id, path, NULL);
}

int assemble_command(int sock_id, const char *s_value, const char *s_value2, int length, int device,
                     int identifier, int flag, int *code)
{
    char line[1100];
    char reply[1100];
    char *path = NULL;
    FILE *f = NULL;
    int st, st2, n = 0;

    (void)s_value2;
    (void)length;
    (void)device;
    (void)flag;
    if (code != NULL)
        *code = 0;
    if (identifier == 8 || identifier == 9 || identifier == 11 || identifier == 13 || identifier == 17
        || s_value == NULL)
        snprintf(line, sizeof line, "@%d\n", identifier);
    else
        snprintf(line, sizeof line, "@%d %s\n", identifier, s_value);

    pthread_mutex_lock(&io_lock);
    st = send_str(sock_id, line);
    if (st == VI_SUCCESS) {
        if (identifier == 8) {
            path = path_from_str(s_value);
            st = send_block(sock_id, path, NULL);
            if (st == VI_SUCCESS || st == VI_ERROR_SYSTEM_ERROR) {
                st2 = read_line(sock_id, reply, sizeof reply - 1, &n);
                if (st2 != VI_SUCCESS)
                    st = st2;
            }
        } else if (identifier == 9) {
            path = path_from_str(s_value);
            f = fopen(path, "wb");
            st = recv_block(sock_id, f, NULL, NULL);
            if (f == NULL || fclose(f) != 0)
                if (st == VI_SUCCESS)
                    st = VI_ERROR_SYSTEM_ERROR;
        } else if (identifier != 11 && identifier != 17) {
            st = read_line(sock_id, reply, sizeof reply - 1, &n);
        }
    }
    pthread_mutex_unlock(&io_lock);
    free(path);

    reply[n] = 0;
    if (st == VI_SUCCESS && strncmp(reply, "ERR", 3) == 0)
        st = VI_ERROR_SYSTEM_ERROR;
    if (st == VI_SUCCESS && code != NULL)
        *code = 1;
    return st;
}

char *xmem(int sock_id, int modus, int nr, const char *data, int length, int flag)
{
    char *line;
    char reply[8192];
    int st, n = 0;
    size_t len = strlen(data != NULL ? data : "") + 64;

    (void)length;
    (void)flag;
    line = malloc(len);
    if (line == NULL)
        return strdup("");
    snprintf(line, len, "xmem=%d,%d,%s/\n", modus, nr, data != NULL ? data : "");
    pthread_mutex_lock(&io_lock);
    st = send_str(sock_id, line);
    if (st == VI_SUCCESS)
        st = read_line(sock_id, reply, sizeof reply - 1, &n);
    pthread_mutex_unlock(&io_lock);
    free(line);
    if (st != VI_SUCCESS)
        n = 0;
    while (n > 0 && (reply[n - 1] == '\n' || reply[n - 1] == '\r'))
        n--;
    reply[n] = 0;
    return strdup(reply);
}

int apsin_find_AP(unsigned char *devices, unsigned int tmo, int count, int *retCount, int devListMode)
{
    const char *env = getenv("APSIN_DISCOVERY_HOSTS");
    char *hosts, *host, *save = NULL;
    struct pollfd pf[64];
    int nsock = 0, total = 0, i;
    long long deadline;

    (void)devListMode;
    if (env == NULL || *env == 0)
        env = "127.0.0.1";
    hosts = strdup(env);
    for (host = strtok_r(hosts, ",", &save); host != NULL && nsock < 64; host = strtok_r(NULL, ",", &save)) {
        struct addrinfo hints, *res = NULL;
        char *end;
        int fd;
        while (*host == ' ')
            host++;
        end = host + strlen(host);
        while (end > host && end[-1] == ' ')
            *--end = 0;
        memset(&hints, 0, sizeof hints);
        hints.ai_socktype = SOCK_DGRAM;
        if (*host == 0 || getaddrinfo(host, TO_STRING(APSIN_PORT), &hints, &res) != 0)
            continue;
        fd = socket(res->ai_family, SOCK_DGRAM, 0);
        if (fd >= 0 && sendto(fd, "find/", 5, 0, res->ai_addr, res->ai_addrlen) == 5) {
            pf[nsock].fd = fd;
            pf[nsock].events = POLLIN;
            nsock++;
        } else if (fd >= 0) {
            close(fd);
        }
        freeaddrinfo(res);
    }
    free(hosts);

    deadline = now_ms() + tmo;
    while (nsock > 0 && now_ms() < deadline) {
        int r;
        for (i = 0; i < nsock; i++)
            pf[i].revents = 0;
        r = poll(pf, (nfds_t)nsock, (int)(deadline - now_ms()));
        if (r < 0 && errno != EINTR)
            break;
        for (i = 0; r > 0 && i < nsock; i++) {
            char rec[1500];
            ssize_t n;
            if (!(pf[i].revents & POLLIN))
                continue;
            n = recv(pf[i].fd, rec, sizeof rec, MSG_DONTWAIT);
            if (n > 0 && rec[n - 1] == '\\' && total + n <= count) {
                memcpy(devices + total, rec, (size_t)n);
                total += (int)n;
            }
        }
    }
    for (i = 0; i < nsock; i++)
        close(pf[i].fd);
    if (retCount != NULL)
        *retCount = total;
    return 0;
}

/* uploader.dll */
int loader(const unsigned char *ip, const unsigned char *path, double *progress)
{
    char *ips = bytes_to_str(ip, 0);
    char *p = bytes_to_str(path, 1);
    char reply[1100];
    int fd, n = 0, st;

    fd = ips != NULL ? open_connection(ips, (int)strlen(ips), APSIN_PORT, 0) : -1;
    if (fd < 0) {
        st = VI_ERROR_CONN_LOST;
    } else {
        st = send_str(fd, "rcmfw/\n");
        if (st == VI_SUCCESS)
            st = send_block(fd, p != NULL ? p : "", progress);
        if (st == VI_SUCCESS)
            st = read_line(fd, reply, sizeof reply - 1, &n);
        close(fd);
    }
    free(ips);
    free(p);
    return st;
}
