' The program keeps its project in shared modules (General, Calcul): tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
