/* Stand-in for Windows' winmm.dll on Linux: the two multimedia-timer calls that the timer makes,
   timeSetEvent and timeKillEvent. Each timer is a thread that calls the callback every uDelay ms.
   Built as libwinmm.so, which Mono loads for "winmm.dll". */
#include <pthread.h>
#include <stdlib.h>
#include <time.h>

typedef void (*TimeProc)(unsigned id, unsigned msg, unsigned user, unsigned dw1, unsigned dw2);

struct timer {
    unsigned id, delay, user, periodic;
    TimeProc proc;
    volatile int stop;
    pthread_t thread;
    struct timer *next;
};

static struct timer *timers;
static unsigned last_id;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

static void *run(void *arg)
{
    struct timer *t = arg;
    struct timespec due;
    clock_gettime(CLOCK_MONOTONIC, &due);
    do {
        due.tv_nsec += t->delay * 1000000L;
        due.tv_sec += due.tv_nsec / 1000000000L;
        due.tv_nsec %= 1000000000L;
        while (clock_nanosleep(CLOCK_MONOTONIC, TIMER_ABSTIME, &due, NULL) != 0)
            ;
        if (t->stop)
            break;
        t->proc(t->id, 0, t->user, 0, 0);
    } while (t->periodic);
    return NULL;
}

unsigned timeSetEvent(unsigned delay, unsigned resolution, TimeProc proc, unsigned user, unsigned flags)
{
    struct timer *t = calloc(1, sizeof *t);
    if (t == NULL)
        return 0;
    t->delay = delay;
    t->user = user;
    t->proc = proc;
    t->periodic = flags & 1;
    pthread_mutex_lock(&lock);
    t->id = ++last_id;
    if (pthread_create(&t->thread, NULL, run, t) != 0) {
        pthread_mutex_unlock(&lock);
        free(t);
        return 0;
    }
    t->next = timers;
    timers = t;
    pthread_mutex_unlock(&lock);
    return t->id;
}

/* Returns only once the callback has ended and cannot run again. */
unsigned timeKillEvent(unsigned id)
{
    struct timer **p, *t = NULL;
    pthread_mutex_lock(&lock);
    for (p = &timers; *p != NULL; p = &(*p)->next)
        if ((*p)->id == id) {
            t = *p;
            *p = t->next;
            break;
        }
    pthread_mutex_unlock(&lock);
    if (t == NULL)
        return 97; /* MMSYSERR_INVALPARAM */
    t->stop = 1;
    pthread_join(t->thread, NULL);
    free(t);
    return 0;
}
