' The program's forms live on one UI thread and the stand-in holds one UDP port: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
