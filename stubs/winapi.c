/*
 * Stand-in for the six Windows functions that Theme calls, which gdi32 and user32 hold on
 * Windows and which are not to be had here: CreateRectRgn, CombineRgn and DeleteObject (gdi32),
 * SetWindowRgn, GetCursorPos and WindowFromPoint (user32). The build compiles it into the output
 * folder as libwinapi.so on non-Windows builds, and App.config maps gdi32 and user32 to it.
 * A region is its bounding rectangle; each gets a fresh handle until DeleteObject frees it.
 * SetWindowRgn succeeds and, as the system does, takes over the region: it is freed at once.
 * The pointer stands at 0,0 over no window of the program.
 */
#define MAX_REGIONS 4096
#define RGN_OR 2

typedef struct { int used, left, top, right, bottom; } Region;
static Region regions[MAX_REGIONS];

static Region *find(int handle)
{
    return handle > 0 && handle <= MAX_REGIONS && regions[handle - 1].used ? &regions[handle - 1] : 0;
}

int CreateRectRgn(int x1, int y1, int x2, int y2)
{
    for (int i = 0; i < MAX_REGIONS; i++)
        if (!regions[i].used) {
            regions[i] = (Region){1, x1, y1, x2, y2};
            return i + 1;
        }
    return 0;
}

/* Only RGN_OR, the mode Theme uses, is kept: the destination becomes the union's bounds. */
int CombineRgn(int dest, int src1, int src2, int mode)
{
    Region *d = find(dest), *a = find(src1), *b = find(src2);
    if (!d || !a || !b || mode != RGN_OR) return 0;
    Region u = {1, a->left < b->left ? a->left : b->left, a->top < b->top ? a->top : b->top,
                a->right > b->right ? a->right : b->right, a->bottom > b->bottom ? a->bottom : b->bottom};
    *d = u;
    return 3; /* COMPLEXREGION */
}

int DeleteObject(int handle)
{
    Region *r = find(handle);
    if (r) r->used = 0;
    return r != 0;
}

int SetWindowRgn(int window, int region, int redraw)
{
    DeleteObject(region);
    return 1;
}

typedef struct { int x, y; } POINTAPI;

int GetCursorPos(POINTAPI *point)
{
    point->x = 0;
    point->y = 0;
    return 1;
}

int WindowFromPoint(int x, int y)
{
    return 0;
}
