' The tests share the program's module state (Config, modMain) and Windows Forms: one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
