''' <summary>
''' The PromptSeparator values of the lookup lists in ST_Prompts.
''' </summary>
Public Enum LLPROMPTTITLES As Long
    GENDER = 1001
End Enum
