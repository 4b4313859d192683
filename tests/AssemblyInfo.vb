' The tests share the program's globals (Conn, str_path) and its forms: they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
