// The parts under test share one directory and one database: run the tests one at a time.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]
