Namespace Interfacce.UI_Date
''' <summary>
''' Restituisce le costanti per gli eventi disponibili del
''' controllo dateEdit.
''' </summary>
Public Enum Eventi
    ''' <summary>
    ''' This is the only event defined for the date control, with value 0.
    ''' </summary>
    EDIT_VALUECHANGHED = 0
    ''' <summary>The period chosen changed; the host reads the Get* properties.</summary>
    GetSelezioneTemporale
End Enum
End Namespace
