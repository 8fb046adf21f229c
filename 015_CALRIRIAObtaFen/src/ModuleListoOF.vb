''' <summary>
''' Empty lists of field arrays, one per grid (teachers, institutes, sub-agents, school sites,
''' teachers in sites), shared across the program.
''' </summary>
Module ModuleListoOF


    Public _ListCampiDocenti As New List(Of Array)
    Public _ListCampiIstitutiDocenti As New List(Of Array)
    Public _ListCampiSubAgente As New List(Of Array)
    Public _ListSediScolastice As New List(Of Array)
    Public _ListCampiDocentiInSediScolastiche As New List(Of Array)

End Module
