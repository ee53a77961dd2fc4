/* Stand-in for sevLock.dll (licence library), only the calls the add-in makes.
   It never reports a registration. State (first use, resets, user counters) lives in a
   small text file: $SEVLOCK_DATA, else ~/.sevlock.dat. VB Integer = int32. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define NC 16
static struct { long long first; int resets; int c[NC]; } st;

static const char *path(void)
{
    static char buf[4096];
    const char *p = getenv("SEVLOCK_DATA"), *h = getenv("HOME");
    if (p && *p) return p;
    snprintf(buf, sizeof buf, "%s/.sevlock.dat", h && *h ? h : ".");
    return buf;
}

static long long localday(time_t t)
{
    struct tm tm;
    localtime_r(&t, &tm);
    return ((long long)t + tm.tm_gmtoff) / 86400;
}

static void save(void)
{
    FILE *f = fopen(path(), "w");
    if (!f) return;
    fprintf(f, "first_use %lld\nresets %d\n", st.first, st.resets);
    for (int i = 0; i < NC; i++) fprintf(f, "counter%d %d\n", i, st.c[i]);
    fclose(f);
}

/* Reads the file; the first call ever stores the time of first use. */
static void load(void)
{
    FILE *f = fopen(path(), "r");
    char k[32];
    long long v;
    memset(&st, 0, sizeof st);
    st.first = -1;
    if (f) {
        while (fscanf(f, "%31s %lld", k, &v) == 2) {
            if (!strcmp(k, "first_use")) st.first = v;
            else if (!strcmp(k, "resets")) st.resets = (int)v;
            else if (!strncmp(k, "counter", 7)) {
                int i = atoi(k + 7);
                if (i >= 0 && i < NC) st.c[i] = (int)v;
            }
        }
        fclose(f);
    }
    if (st.first < 0) { st.first = (long long)time(NULL); save(); }
}

int IsRegistered(void) { load(); return 0; }

int DaysUsed(void)
{
    load();
    return (int)(localday(time(NULL)) - localday((time_t)st.first));
}

/* nData bit 0x01: day count (first use := now); bit 0x02: user counters.
   Refused (0) once nMaxRestart resets were done; 1 = done. */
int ResetData(int nData, int nMaxRestart)
{
    load();
    if (st.resets >= nMaxRestart) return 0;
    if (nData & 1) st.first = (long long)time(NULL);
    if (nData & 2) memset(st.c, 0, sizeof st.c);
    st.resets++;
    save();
    return 1;
}

/* User counters: the value (after the change); -1 for an index outside 0..15. */
int GetUserCounter(int i) { load(); return i >= 0 && i < NC ? st.c[i] : -1; }

int IncUserCounter(int i)
{
    load();
    if (i < 0 || i >= NC) return -1;
    st.c[i]++;
    save();
    return st.c[i];
}

int ResetUserCounter(int i)
{
    load();
    if (i < 0 || i >= NC) return -1;
    st.c[i] = 0;
    save();
    return 0;
}
