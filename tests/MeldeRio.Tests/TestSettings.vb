' Mono's GDI+ (libgdiplus) is not safe for forms made on several threads at once, so the tests,
' many of which open forms, run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
