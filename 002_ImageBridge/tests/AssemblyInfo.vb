' The tests share ImageBridge's settings (the user's registry) and the stand-in servers' data, so they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
