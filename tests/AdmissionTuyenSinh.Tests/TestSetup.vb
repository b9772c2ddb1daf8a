' Tests share one database per run and open forms on one display: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
