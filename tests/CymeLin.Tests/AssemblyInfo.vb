' Windows share one display and the program's default instances; tests run one after another.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
