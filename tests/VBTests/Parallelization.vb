' The programs under test share one registry, one directory and one database: run the tests one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
