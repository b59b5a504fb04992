Imports Xunit

' Config (the program's settings, catalogue and tables) is one shared module: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
