'Mono reads the configuration file on first use without a lock; two classes asking at once break it.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
