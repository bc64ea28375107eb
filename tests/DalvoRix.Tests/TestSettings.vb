' The tests create Windows Forms on one X display, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
