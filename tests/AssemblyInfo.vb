' The tests share one local server and one data folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
