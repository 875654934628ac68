Imports Xunit

' Windows Forms state and the stand-in servers are shared: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
