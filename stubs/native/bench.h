/* The bench file of the measuring stand-ins ($BENCH, default stubs/bench.txt), shared by
 * rf014sdk_130.c, TMI.c and rf007sdk.c: key=value lines, '#' comments; a key K may follow others
 * linearly as K.follows=a,b with K.per_step=x,y (K + x*a + y*b). Call loadBench() before reading;
 * setBench() writes a key. */
static char *bench;

static char *readFile(const char *path, long *size)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *size = ftell(f);
    rewind(f);
    buf = malloc(*size + 1);
    *size = fread(buf, 1, *size, f);
    buf[*size] = 0;
    fclose(f);
    return buf;
}

static void loadBench(void)
{
    const char *path = getenv("BENCH");
    long size;
    free(bench);
    bench = readFile(path && *path ? path : "stubs/bench.txt", &size);
}

/* The text after "key=" on the key's line, trimmed, or NULL. */
static const char *text(const char *key)
{
    static char out[256];
    const char *p = bench;
    size_t n = strlen(key);
    while (p && *p) {
        const char *eol = strchr(p, '\n'), *q = p;
        size_t len;
        if (!eol) eol = p + strlen(p);
        while (q < eol && (*q == ' ' || *q == '\t')) q++;
        if (*q != '#' && strncmp(q, key, n) == 0) {
            q += n;
            while (q < eol && (*q == ' ' || *q == '\t')) q++;
            if (q < eol && *q == '=') {
                q++;
                while (q < eol && (*q == ' ' || *q == '\t')) q++;
                len = eol - q;
                while (len && strchr(" \t\r", q[len - 1])) len--;
                if (len >= sizeof out) len = sizeof out - 1;
                memcpy(out, q, len);
                out[len] = 0;
                return out;
            }
        }
        p = *eol ? eol + 1 : eol;
    }
    return NULL;
}

/* key + per_step[i] * follows[i] over the comma lists K.follows and K.per_step. */
static double value(const char *key, int depth)
{
    char name[128], follows[256], steps[256], *f, *s, *fs, *ss;
    const char *t = text(key);
    double v = t ? atof(t) : 0;
    if (depth > 8) return v;
    snprintf(name, sizeof name, "%s.follows", key);
    if (!(t = text(name))) return v;
    snprintf(follows, sizeof follows, "%s", t);
    snprintf(name, sizeof name, "%s.per_step", key);
    snprintf(steps, sizeof steps, "%s", (t = text(name)) ? t : "");
    for (f = strtok_r(follows, ",", &fs), s = strtok_r(steps, ",", &ss); f;
         f = strtok_r(NULL, ",", &fs), s = s ? strtok_r(NULL, ",", &ss) : NULL) {
        while (*f == ' ') f++;
        v += (s ? atof(s) : 0) * value(f, depth + 1);
    }
    return v;
}

/* Writes key=v to the bench file: its line is dropped and written anew at the end. */
static void setBench(const char *key, double v)
{
    const char *path = getenv("BENCH");
    size_t n = strlen(key);
    FILE *f;
    char *line, *save;
    loadBench();
    if (!(f = fopen(path && *path ? path : "stubs/bench.txt", "wb"))) return;
    for (line = bench ? strtok_r(bench, "\n", &save) : NULL; line; line = strtok_r(NULL, "\n", &save))
        if (strncmp(line, key, n) != 0 || line[n] != '=') fprintf(f, "%s\n", line);
    fprintf(f, "%s=%g\n", key, v);
    fclose(f);
}
