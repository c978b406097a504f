' The program keeps its connection string and session in module fields, as one process of it
' does: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
