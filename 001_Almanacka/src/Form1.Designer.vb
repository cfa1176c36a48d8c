Imports System.Data.OleDb

Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataSetDatum1 As Almanacka.DataSetDatum
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxYear As ComboBox
    Friend WithEvents OleDbConnection1 As OleDbConnection
    Friend WithEvents ComboBoxMonth As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBoxMeeting As PictureBox
    Friend WithEvents OleDbDeleteCommand1 As OleDbCommand
    Friend WithEvents PictureBoxBirth As PictureBox
    Friend WithEvents PictureBoxMiddag As PictureBox
    Friend WithEvents OleDbDataAdapter1 As OleDbDataAdapter
    Friend WithEvents OleDbUpdateCommand1 As OleDbCommand
    Friend WithEvents OleDbSelectCommand1 As OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As OleDbCommand
End Class
