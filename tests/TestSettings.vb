' The program keeps its state in modules (Globale_Variablen, Einstellungen): tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
