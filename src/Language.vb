''' <summary>
''' Texts the evaluation details put together, and the English source texts they translate.
''' </summary>
Module Language
    Public Const DASH As String = "-"
    Public Const SPACE As String = " "
    Public Const COLON_SPACED As String = ": "
    Public Const TAG_SEPARATOR As String = "_"

    Public Const LANG_CHARTS As String = "Charts"
    Public Const LANG_EVAL_SHIFT As String = "Shift"
    Public Const LANG_EVAL_INFRINGEMENTS As String = "Infringements"
    Public Const LANG_TOTAL As String = "Total"
End Module
