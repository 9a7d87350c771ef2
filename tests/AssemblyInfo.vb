' The program keeps its state in shared modules, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
