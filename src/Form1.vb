Imports System.Web

Public Class Form1

    'Hotmail's link redirector and the marker after which the encoded target URL starts
    Private Const HMIdentifier1 As String = "/cgi-bin/linkrd"
    Private Const HMIdentifier2 As String = "hm___action="
    Private Shared ReadOnly HMIdentifier2_Len As Integer = HMIdentifier2.Length

    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.

        InitializeComponent()

    End Sub

    'Main Encoded URL Detection Body
    Private Function IsHotmail(ByVal sURL As String) As Boolean
        Dim bFlag As Boolean = False
        'First Check
        If InStr(sURL, HMIdentifier1, CompareMethod.Text) > 0 Then
            bFlag = True
        Else
            bFlag = False
        End If

        If InStr(sURL, HMIdentifier2, CompareMethod.Text) > 0 Then
            bFlag = True
        Else
            bFlag = False
        End If

        IsHotmail = bFlag

    End Function

    Private Function RemoveHotmailPrefix(ByVal sURL As String) As String
        Dim iHMPrefix As Integer
        iHMPrefix = InStr(sURL, HMIdentifier2, CompareMethod.Text)
        ' InStr and Mid are 1-based. If HMIdentifier2 starts at 5 and HMIdentifier2_Len is 3, the
        ' result begins at character 8.
        RemoveHotmailPrefix = Mid(sURL, iHMPrefix + HMIdentifier2_Len)
    End Function

    'Decodes the URL when the Decode Button is clicked
    Private Sub btn_Decode_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Decode.Click
        DecodeURL()
    End Sub


    Private Sub DecodeURL()
        Dim sInput As String
        Dim sOutput As String
        sInput = TextBox1.Text

        'Check for Hotmail. if it is Hotmail, Clean it up
        If IsHotmail(sInput) = True Then
            ' The prefix is cut before decoding, so HMIdentifier2 is matched against the
            ' still-encoded text.
            sInput = RemoveHotmailPrefix(sInput)
            lblDisplay.Text = "This is a Hotmail URL"
        Else : lblDisplay.Text = "This is a Normal URL"
        End If

        ' UrlDecode reads escapes as UTF-8 and turns '+' into a space.
        sOutput = HttpUtility.UrlDecode(sInput)
        TextBox2.Text = sOutput
        WriteClipboard(sOutput)
    End Sub

    'Read the Clipboard
    Private Sub Form1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation and replaces typed input. Decoding writes to the clipboard, so
        ' returning to the form reloads the decoded text.
        ReadClipboard()
    End Sub

    Private Sub ReadClipboard()
        Dim IData As IDataObject = Clipboard.GetDataObject
        If IData IsNot Nothing AndAlso IData.GetDataPresent(DataFormats.Text) Then
            TextBox1.Text = IData.GetData(DataFormats.Text)
        Else
            TextBox1.Text = "Please paste the URL to decode here"
        End If
    End Sub

    'Write to the Clipboard
    Private Sub WriteClipboard(ByVal sOutput As String)
        Clipboard.SetDataObject(sOutput)
    End Sub
End Class
