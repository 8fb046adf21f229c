''' <summary>
''' Program-wide company record (unset until assigned), logo bytes and a remote-service flag that
''' starts true.
''' </summary>
Module InfoAzienda

    Public _DatiAziendali As DATABASE.Mapping.CMS.APP.AgenziaLicenzataria
    Public _ImmagineLogo As Byte() = Nothing
    Public _ServizioOvhAttivo As Boolean = True

End Module
