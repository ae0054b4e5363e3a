' Windows Forms under Mono is driven from one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
