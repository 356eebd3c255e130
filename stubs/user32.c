/* Stand-in for Windows' user32: GetClassLongA and SetClassLongA, which the forms call in their
 * Load handlers to add a drop shadow to the window class. Mono finds it as libuser32.so through
 * LD_LIBRARY_PATH. It keeps each window's class values, so GetClassLongA returns what
 * SetClassLongA stored (0 before that); no shadow is drawn. */
#define SLOTS 256

static struct { int hwnd, index, value; } kept[SLOTS];
static int used;

static int find(int hwnd, int index)
{
    for (int i = 0; i < used; i++)
        if (kept[i].hwnd == hwnd && kept[i].index == index)
            return i;
    return -1;
}

int GetClassLongA(int hwnd, int index)
{
    int i = find(hwnd, index);
    return i < 0 ? 0 : kept[i].value;
}

/* Returns the value it replaces, as Windows does. */
int SetClassLongA(int hwnd, int index, int value)
{
    int i = find(hwnd, index), old = 0;
    if (i < 0) {
        if (used == SLOTS)
            return 0;
        i = used++;
        kept[i].hwnd = hwnd;
        kept[i].index = index;
    } else {
        old = kept[i].value;
    }
    kept[i].value = value;
    return old;
}
