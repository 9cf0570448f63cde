Imports BPJournalLib
Imports System.Globalization

Public Class CountryRegion

    ''' <summary>
    ''' The user whose country is changed; set before the dialog is shown.
    ''' </summary>
    Public UserId As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim qryCultures = From oCulture In CultureInfo.GetCultures(CultureTypes.SpecificCultures) _
                          Order By oCulture.EnglishName _
                          Select oCulture

        lstCountries.DisplayMember = "EnglishName"
        lstCountries.DataSource = qryCultures.ToList

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim UserInfo As New cUserItems
        UserInfo.UpdateCountryLang(UserId, CType(lstCountries.SelectedItem, CultureInfo).Name)
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

End Class
