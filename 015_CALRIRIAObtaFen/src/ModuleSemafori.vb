''' <summary>
''' Holds two public, project-wide Semaforo table arrays; being unsized, each stays Nothing until
''' assigned.
''' </summary>
Module ModuleSemafori
    Public SemaforiLocali() As CALRIRIA.STRUTTURE.Semaforo.TabelleLocali
    Public SemaforiRemoti() As CALRIRIA.STRUTTURE.Semaforo.TabelleRemote
End Module
