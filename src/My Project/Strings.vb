Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Message texts read directly from the My namespace (My.strAlreadyHasProtocol,
    ''' My.strProtocolNotSaved) when a Slovak controller protocol is saved.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module ProtocolStrings

        ''' <summary>Yes/No question: a protocol with the same title is already stored; overwrite it?</summary>
        Friend Const strAlreadyHasProtocol As String = "Protokol s týmto názvom už v databáze existuje. Chcete ho prepísať?"

        ''' <summary>Shown when the user declined to overwrite the stored protocol.</summary>
        Friend Const strProtocolNotSaved As String = "Protokol nebol uložený."

    End Module

End Namespace
