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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxDatum = New System.Windows.Forms.TextBox
        Me.TextBoxNotes = New System.Windows.Forms.TextBox
        Me.DataSetDatum1 = New Almanacka.DataSetDatum
        Me.ComboBoxYear = New System.Windows.Forms.ComboBox
        Me.ComboBoxMonth = New System.Windows.Forms.ComboBox
        Me.OleDbConnection1 = New KlassConnection().ReturneraKoppling
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBoxMeeting = New System.Windows.Forms.PictureBox
        Me.PictureBoxBirth = New System.Windows.Forms.PictureBox
        Me.PictureBoxMiddag = New System.Windows.Forms.PictureBox
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.Panel1.SuspendLayout()
        CType(Me.DataSetDatum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 15)
        Me.Label1.Text = "Mån"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.Text = "Tis"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 15)
        Me.Label3.Text = "Ons"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(120, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 15)
        Me.Label4.Text = "Tor"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 15)
        Me.Label5.Text = "Fre"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(200, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 15)
        Me.Label6.Text = "Lör"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(240, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 15)
        Me.Label7.Text = "Sön"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(98, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(268, 152)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.Text = "År"
        '
        'ComboBoxYear
        '
        Me.ComboBoxYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxYear.Items.AddRange(New Object() {"2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040"})
        Me.ComboBoxYear.Location = New System.Drawing.Point(8, 20)
        Me.ComboBoxYear.Name = "ComboBoxYear"
        Me.ComboBoxYear.Size = New System.Drawing.Size(80, 21)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.Text = "Månad"
        '
        'ComboBoxMonth
        '
        Me.ComboBoxMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonth.Items.AddRange(New Object() {"Januari", "Februari", "Mars", "April", "Maj", "Juni", "Juli", "Augusti", "September", "Oktober", "November", "December"})
        Me.ComboBoxMonth.Location = New System.Drawing.Point(8, 62)
        Me.ComboBoxMonth.Name = "ComboBoxMonth"
        Me.ComboBoxMonth.Size = New System.Drawing.Size(80, 21)
        '
        'PictureBoxMeeting
        '
        Me.PictureBoxMeeting.BackColor = System.Drawing.Color.Blue
        Me.PictureBoxMeeting.Location = New System.Drawing.Point(8, 96)
        Me.PictureBoxMeeting.Name = "PictureBoxMeeting"
        Me.PictureBoxMeeting.Size = New System.Drawing.Size(10, 10)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(22, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.Text = "Möte"
        '
        'PictureBoxBirth
        '
        Me.PictureBoxBirth.BackColor = System.Drawing.Color.Red
        Me.PictureBoxBirth.Location = New System.Drawing.Point(8, 116)
        Me.PictureBoxBirth.Name = "PictureBoxBirth"
        Me.PictureBoxBirth.Size = New System.Drawing.Size(10, 10)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(22, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.Text = "Födelsedag"
        '
        'PictureBoxMiddag
        '
        Me.PictureBoxMiddag.BackColor = System.Drawing.Color.SpringGreen
        Me.PictureBoxMiddag.Location = New System.Drawing.Point(8, 136)
        Me.PictureBoxMiddag.Name = "PictureBoxMiddag"
        Me.PictureBoxMiddag.Size = New System.Drawing.Size(10, 10)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(22, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 16)
        Me.Label12.Text = "Middag"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(400, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 16)
        Me.Label13.Text = "Datum"
        '
        'TextBoxDatum
        '
        Me.TextBoxDatum.Location = New System.Drawing.Point(400, 20)
        Me.TextBoxDatum.Name = "TextBoxDatum"
        Me.TextBoxDatum.Size = New System.Drawing.Size(112, 20)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(400, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.Text = "Anteckningar"
        '
        'TextBoxNotes
        '
        Me.TextBoxNotes.Location = New System.Drawing.Point(400, 62)
        Me.TextBoxNotes.Multiline = True
        Me.TextBoxNotes.Name = "TextBoxNotes"
        Me.TextBoxNotes.Size = New System.Drawing.Size(112, 76)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(400, 144)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 23)
        Me.Button1.Text = "Spara"
        '
        'DataSetDatum1
        '
        Me.DataSetDatum1.DataSetName = "DataSetDatum"
        Me.DataSetDatum1.Locale = New System.Globalization.CultureInfo("sv-SE")
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TableDatum", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Anteckningar", "Anteckningar"), New System.Data.Common.DataColumnMapping("Birth", "Birth"), New System.Data.Common.DataColumnMapping("Datum", "Datum"), New System.Data.Common.DataColumnMapping("Dinner", "Dinner"), New System.Data.Common.DataColumnMapping("Meet", "Meet")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM TableDatum WHERE (Datum = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Datum", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Datum", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO TableDatum (Anteckningar, Birth, Datum, Dinner, Meet) VALUES (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Anteckningar", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Anteckningar", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Birth", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Birth", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Datum", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Datum", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Dinner", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Dinner", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Meet", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Meet", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Anteckningar, Birth, Datum, Dinner, Meet FROM TableDatum"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE TableDatum SET Anteckningar = ?, Birth = ?, Datum = ?, Dinner = ?, Meet = ? WHERE (Datum = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Anteckningar", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Anteckningar", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Birth", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Birth", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Datum", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Datum", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Dinner", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Dinner", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Meet", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Meet", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Datum", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Datum", System.Data.DataRowVersion.Original, Nothing))
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(520, 176)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBoxNotes)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxDatum)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBoxMiddag)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBoxBirth)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBoxMeeting)
        Me.Controls.Add(Me.ComboBoxMonth)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBoxYear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.Text = "Almanacka"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataSetDatum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
