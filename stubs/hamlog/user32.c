/* Stand-in for HAMLOG, the Windows logging program that Form1 reaches through user32.dll.
 * Mono loads this library (libuser32.so) for "user32.dll". It gives the three calls Form1 makes:
 *   FindWindowA         HAMLOG runs when the file named by HAMLOG_QSO exists; class "TThwin" is it.
 *   SendMessageA        WM_COPYDATA commands to HAMLOG, logged on stderr; command 118 answers with
 *                       the contact in HAMLOG_QSO, one field a line, sent back to the caller's window.
 *   SetForegroundWindow non-zero for a window; bringing HAMLOG's forward is logged on stderr.
 * The answer goes through Mono's own System.Windows.Forms.XplatUI.SendMessage, found with the Mono
 * embedding API in the calling thread's domain, so it reaches Form1.WndProc as HAMLOG's reply would. */
#include <dlfcn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

#define WM_COPYDATA 0x4A
#define HAMLOG_WINDOW 0x7A11
#define GET_QSO 118

/* COPYDATASTRUCT as Form1 declares it: two Integers and an ANSI string. */
typedef struct {
    int32_t dwData;
    int32_t cbData;
    char *lpData;
} COPYDATASTRUCT;

static const char *qso_file(void) {
    struct stat st;
    const char *path = getenv("HAMLOG_QSO");
    return path != NULL && stat(path, &st) == 0 && S_ISREG(st.st_mode) ? path : NULL;
}

int32_t FindWindowA(const char *class_name, const char *window_name) {
    (void)window_name;
    return qso_file() != NULL && class_name != NULL && strcmp(class_name, "TThwin") == 0 ? HAMLOG_WINDOW : 0;
}

int32_t SetForegroundWindow(int32_t window) {
    if (window == HAMLOG_WINDOW) fprintf(stderr, "TThwin: brought to the front\n");
    return window != 0;
}

/* The contact file's lines, each ended by CR LF. */
static char *read_qso(const char *path) {
    FILE *f = fopen(path, "rb");
    if (f == NULL) return NULL;
    size_t size = 0, cap = 256;
    char *out = malloc(cap);
    char line[1024];
    while (out != NULL && fgets(line, sizeof line, f) != NULL) {
        size_t n = strcspn(line, "\r\n");
        if (size + n + 3 > cap) {
            cap = (size + n + 3) * 2;
            out = realloc(out, cap);
            if (out == NULL) break;
        }
        memcpy(out + size, line, n);
        memcpy(out + size + n, "\r\n", 2);
        size += n + 2;
        out[size] = '\0';
    }
    fclose(f);
    return out;
}

/* Sends WM_COPYDATA to a window of the running program through XplatUI.SendMessage. */
static void reply(int32_t window, COPYDATASTRUCT *data) {
    void *(*domain_get)(void) = dlsym(RTLD_DEFAULT, "mono_domain_get");
    void *(*image_loaded)(const char *) = dlsym(RTLD_DEFAULT, "mono_image_loaded");
    void *(*class_from_name)(void *, const char *, const char *) = dlsym(RTLD_DEFAULT, "mono_class_from_name");
    void *(*method_from_name)(void *, const char *, int) = dlsym(RTLD_DEFAULT, "mono_class_get_method_from_name");
    void *(*runtime_invoke)(void *, void *, void **, void **) = dlsym(RTLD_DEFAULT, "mono_runtime_invoke");
    /* The caller's own application domain: the form's XplatUI lives there. */
    if (!domain_get || !image_loaded || !class_from_name || !method_from_name || !runtime_invoke || !domain_get()) {
        fprintf(stderr, "TThwin: not called from Mono, no reply\n");
        return;
    }
    void *image = image_loaded("System.Windows.Forms");
    void *xplatui = image ? class_from_name(image, "System.Windows.Forms", "XplatUI") : NULL;
    void *send = xplatui ? method_from_name(xplatui, "SendMessage", 4) : NULL;
    if (send == NULL) {
        fprintf(stderr, "TThwin: XplatUI.SendMessage not found, no reply\n");
        return;
    }
    intptr_t hwnd = window, wparam = HAMLOG_WINDOW, lparam = (intptr_t)data;
    int32_t msg = WM_COPYDATA;
    void *args[] = {&hwnd, &msg, &wparam, &lparam};
    void *exception = NULL;
    runtime_invoke(send, NULL, args, &exception);
    if (exception != NULL) fprintf(stderr, "TThwin: the reply raised an exception\n");
}

int32_t SendMessageA(int32_t window, int32_t msg, int32_t wparam, COPYDATASTRUCT *data) {
    if (window != HAMLOG_WINDOW || msg != WM_COPYDATA || data == NULL) return 0;
    fprintf(stderr, "TThwin: command %d \"%s\"\n", data->dwData, data->lpData ? data->lpData : "");
    if (data->dwData == GET_QSO) {
        const char *path = qso_file();
        char *qso = path ? read_qso(path) : NULL;
        if (qso != NULL) {
            COPYDATASTRUCT answer = {GET_QSO, (int32_t)strlen(qso) + 1, qso};
            reply(wparam, &answer);
            free(qso);
        }
    }
    return 1;
}
