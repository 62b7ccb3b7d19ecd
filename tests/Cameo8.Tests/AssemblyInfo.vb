' The programs under test draw through GDI+ and share their modules' state: one test at a time
' (libgdiplus under Mono crashes when forms and text are drawn from parallel test classes)
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
