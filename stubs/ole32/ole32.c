/*
 * Stand-in for ole32.dll's COM object creation, as Mono calls it when a program creates a
 * [ComImport] class (here the LEADTOOLS raster dialog coclasses of the three LTRASTERDLG*Lib_D
 * libraries). Built as libole32.so and found by Mono through LD_LIBRARY_PATH.
 *
 * CoCreateInstance hands back a plain COM object for any class: QueryInterface gives the same
 * object (with AddRef) for any interface, AddRef and Release count, and every other vtable slot
 * returns S_OK and writes nothing. So each Show*Dlg returns 0 and DialogStatus reads 0: the
 * dialog was cancelled. CoCreateInstance is the only ole32 export Mono 6.8 calls for this
 * (it calls no CoInitialize, also not on an STA thread).
 */
#include <stdlib.h>

typedef int HRESULT;
typedef unsigned int ULONG;
#define S_OK 0
#define E_POINTER ((HRESULT)0x80004003)
#define E_OUTOFMEMORY ((HRESULT)0x8007000E)
#define SLOTS 512                       /* more than the largest interface's methods */

typedef struct { void **vtbl; ULONG refs; } Object;

static HRESULT QueryInterface(Object *self, const void *riid, void **ppv)
{
    if (!ppv)
        return E_POINTER;
    __sync_add_and_fetch(&self->refs, 1);
    *ppv = self;
    return S_OK;
}

static ULONG AddRef(Object *self) { return __sync_add_and_fetch(&self->refs, 1); }

static ULONG Release(Object *self)
{
    ULONG refs = __sync_sub_and_fetch(&self->refs, 1);
    if (refs == 0)
        free(self);
    return refs;
}

/* Every method after IUnknown's three: succeed, touch no argument. */
static HRESULT Succeed(void) { return S_OK; }

static void *vtbl[SLOTS] = {
    (void *)QueryInterface, (void *)AddRef, (void *)Release,
    [3 ... SLOTS - 1] = (void *)Succeed
};

/* Creates the object, whatever class and interface are asked for. */
HRESULT CoCreateInstance(const void *rclsid, void *outer, ULONG context, const void *riid, void **ppv)
{
    Object *obj;
    if (!ppv)
        return E_POINTER;
    if (!(obj = malloc(sizeof *obj)))
        return E_OUTOFMEMORY;
    obj->vtbl = vtbl;
    obj->refs = 1;
    *ppv = obj;
    return S_OK;
}
