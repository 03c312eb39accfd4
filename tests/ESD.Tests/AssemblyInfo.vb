' The tests drive one WinForms canvas at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
