/* Stand-in for ole32's class registration and activation: CoRegisterClassObject keeps a class
 * factory per CLSID, CoCreateInstance asks the factory of that CLSID for the object. */
#include <string.h>

typedef struct { unsigned int Data1; unsigned short Data2, Data3; unsigned char Data4[8]; } GUID;
typedef struct IClassFactory IClassFactory;
struct IClassFactoryVtbl {
    int (*QueryInterface)(IClassFactory *self, const GUID *iid, void **object);
    unsigned int (*AddRef)(IClassFactory *self);
    unsigned int (*Release)(IClassFactory *self);
    int (*CreateInstance)(IClassFactory *self, void *outer, const GUID *iid, void **object);
};
struct IClassFactory { const struct IClassFactoryVtbl *vtbl; };

#define REGDB_E_CLASSNOTREG ((int)0x80040154)
#define E_OUTOFMEMORY ((int)0x8007000E)

static const GUID IID_IClassFactory = { 1, 0, 0, { 0xC0, 0, 0, 0, 0, 0, 0, 0x46 } };
static struct { GUID clsid; IClassFactory *factory; } classes[16];
static unsigned int count;

int CoRegisterClassObject(const GUID *clsid, IClassFactory *unknown, unsigned int context, unsigned int flags, unsigned int *cookie)
{
    IClassFactory *factory;
    int hr;

    if (count == sizeof classes / sizeof classes[0])
        return E_OUTOFMEMORY;
    hr = unknown->vtbl->QueryInterface(unknown, &IID_IClassFactory, (void **)&factory);
    if (hr < 0)
        return hr;
    classes[count].clsid = *clsid;
    classes[count].factory = factory;
    *cookie = ++count;
    return 0;
}

int CoCreateInstance(const GUID *clsid, void *outer, unsigned int context, const GUID *iid, void **object)
{
    unsigned int i;

    for (i = count; i-- > 0;)
        if (memcmp(&classes[i].clsid, clsid, sizeof(GUID)) == 0)
            return classes[i].factory->vtbl->CreateInstance(classes[i].factory, outer, iid, object);
    *object = 0;
    return REGDB_E_CLASSNOTREG;
}
