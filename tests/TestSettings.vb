' Windows Forms under Mono keeps one X connection and its own UI state: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
