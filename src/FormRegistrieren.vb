''' <summary>
''' Lets the user enter a license owner name and key to unlock the program. On load, all visible
''' texts come from localized resources. The unlock button stores the name, checks the key with the
''' sevLock routines and saves the data only when the key passes; otherwise it reads the saved data
''' back. The cancel button closes the form, and the link opens the product's ordering page.
''' </summary>
Public Class FormRegistrieren

  Private Sub FormRegistrieren_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    '=====================================================
    'Delegates
    '=====================================================
    Me.Text = My.Resources.strUNLOCKPROGRAM
    Me.Label1.Text = My.Resources.strLICENSEOWNERNAME & ":"
    Me.Label2.Text = My.Resources.strEXAMPLENAME
    Me.Label3.Text = My.Resources.strLICENSEOWNERKEY & ":"
    Me.Label4.Text = My.Resources.strEXAMPLEKEY
    Me.Label5.Text = My.Resources.strENTERNAMEKEY & "!"
    ' The program name is taken from Form1, so the form shows whichever product it is opened from.
    Me.Label6.Text = Form1.ProgName

    Me.Button1.Text = My.Resources.strUNLOCK
    Me.Button2.Text = My.Resources.strCANCEL
    Me.LinkLabel1.Text = My.Resources.strHOMEPAGEANDORDER
  End Sub

  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
    '=====================================================
    'Delegates
    '=====================================================
    Call sevLock_SetUserData(eUserData.UserName, TextBox1.Text)
    If sevLock_CheckKey(TextBox2.Text) Then
      Call sevLock_SetUserData(eUserData.UserKey, TextBox2.Text)
      Call sevLock_SaveUserData()
      MsgBox(My.Resources.strKEYVALID & "!", MsgBoxStyle.Information, Form1.Text)
      Me.Close()
    Else
      Call sevLock_ReadUserData()
      MsgBox(My.Resources.strKEYINVALID & "!", MsgBoxStyle.Exclamation, Form1.Text)
    End If
  End Sub

  Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
    '=====================================================
    'Delegates
    '=====================================================
    Me.Close()
  End Sub

  Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    '=====================================================
    'Delegates
    '=====================================================
    If System.Globalization.CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
      System.Diagnostics.Process.Start("http://www." & LCase(Form1.ProgName) & ".plugin-vendor.example")
    Else
      System.Diagnostics.Process.Start("http://www." & LCase(Form1.ProgName) & ".en.plugin-vendor.example")
    End If
  End Sub

End Class
