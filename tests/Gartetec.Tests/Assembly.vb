' The program's forms and its global state (VarGlob) are shared: the tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
