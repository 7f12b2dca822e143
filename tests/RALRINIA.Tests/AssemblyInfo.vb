' Tests open forms, ports and sockets and time their frames: run them one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
