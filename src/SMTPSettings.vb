''' <summary>
''' The account LoginForm1 hands to the progress dialog, and SendEmailMessage sends through.
''' </summary>
Public Structure SMTPSettings
    Public host As String
    Public port As Integer
    Public ssl As Boolean
    Public User As String
    Public Pass As String
    Public email As String
    Public domain As String
End Structure
