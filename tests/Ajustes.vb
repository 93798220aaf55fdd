' The forms share the program's module state and My.Forms, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
