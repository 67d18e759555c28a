' I test condividono il progetto aperto (ZenvozoIO.Prog): non girano in parallelo.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
