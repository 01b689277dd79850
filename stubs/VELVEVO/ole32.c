/* Stand-in for the part of Windows' ole32.dll that Mono's COM interop calls to create a COM object:
 * CoCreateInstance hands the CLSID to the managed VELVEVO server stand-in (VELVEVO.Server.dll, named
 * by VELVEVO_SERVER) through Mono's embedding API; its Factory.Create answers with the interface
 * pointer of a stand-in object whose Guid is that CLSID. Built as libole32.so, found on
 * LD_LIBRARY_PATH. */
#include <stdint.h>
#include <stdlib.h>

typedef void MonoObject;
extern void *mono_domain_get(void);
extern void *mono_get_root_domain(void);
extern void *mono_thread_attach(void *domain);
extern void *mono_domain_assembly_open(void *domain, const char *name);
extern void *mono_assembly_get_image(void *assembly);
extern void *mono_class_from_name(void *image, const char *name_space, const char *name);
extern void *mono_class_get_method_from_name(void *klass, const char *name, int param_count);
extern MonoObject *mono_runtime_invoke(void *method, void *obj, void **params, MonoObject **exc);
extern void *mono_object_unbox(MonoObject *obj);

#define REGDB_E_CLASSNOTREG ((int32_t)0x80040154)

int32_t CoCreateInstance(const void *clsid, void *outer, uint32_t context, const void *iid, void **result)
{
    static void *create;
    void *domain = mono_domain_get();
    if (!domain)
        domain = mono_thread_attach(mono_get_root_domain());
    if (!create) {
        const char *path = getenv("VELVEVO_SERVER");
        void *assembly = path ? mono_domain_assembly_open(domain, path) : NULL;
        void *klass = assembly ? mono_class_from_name(mono_assembly_get_image(assembly), "VELVEVO.Server", "Factory") : NULL;
        create = klass ? mono_class_get_method_from_name(klass, "Create", 2) : NULL;
        if (!create)
            return REGDB_E_CLASSNOTREG;
    }
    MonoObject *exc = NULL;
    void *args[2] = { &clsid, &iid };
    MonoObject *answer = mono_runtime_invoke(create, NULL, args, &exc);
    void *pointer = (answer && !exc) ? *(void **)mono_object_unbox(answer) : NULL;
    *result = pointer;
    return pointer ? 0 : REGDB_E_CLASSNOTREG;
}
