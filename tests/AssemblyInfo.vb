' The plug-ins' UI runs on one thread at a time under Mono's WinForms: tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
