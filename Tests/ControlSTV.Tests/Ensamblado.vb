' The program's windows and the amplifier stand-ins are shared by the tests: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
