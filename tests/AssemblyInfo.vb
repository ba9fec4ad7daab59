' Forms crash Mono's libgdiplus when test classes create them in parallel.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
