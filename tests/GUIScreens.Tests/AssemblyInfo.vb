'The windows are made on one thread at a time (WinForms under Mono draws text through pango, which is not thread-safe).
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
