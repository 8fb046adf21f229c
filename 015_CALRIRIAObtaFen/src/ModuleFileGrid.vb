''' <summary>
''' Full paths to the grid-layout XML files. Each is built from the trimmed startup folder plus a
''' subpath under XmlFile\Grid when the module is first used. Teachers and school sites each have
''' two files; sub-agents have one.
''' </summary>
Module ModuleFileGrid


    Public GrigliaDocenti As String = Application.StartupPath.ToString().Trim & "\XmlFile\Grid\Docenti\ConfigDocenti.xml"
    Public GrigliaDocentiistituti As String = Application.StartupPath.ToString().Trim & "\XmlFile\Grid\Docenti\ConfigIstitutiDocenti.xml"

    Public GrigliaSubAgenti2 As String = Application.StartupPath.ToString().Trim & "\XmlFile\Grid\SubAgenti\ConfigSubAgenti3.xml"

    Public GrigliaSediScolastiche As String = Application.StartupPath.ToString().Trim & "\XmlFile\Grid\SediScolastiche\Sedi.xml"
    Public GrigliaDocenti_IN_SediScolastiche As String = Application.StartupPath.ToString().Trim & "\XmlFile\Grid\SediScolastiche\ConfigDocenti.xml"

End Module
