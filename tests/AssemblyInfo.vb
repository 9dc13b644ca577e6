' The skins share InputButton's ID counter, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
