' The tests drive one window at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
