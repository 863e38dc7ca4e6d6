Imports System.Net

''' <summary>
''' Form that looks up an address on the online map in the embedded browser.
''' </summary>
Public Class Main

    Friend Property MapCustomerStreet As String = String.Empty
    Friend Property MapPostalCode As String = String.Empty
    Friend Property MapCity As String = ""

    ''' <summary>
    ''' <para>Verifies if there's a internet connection available.</para>
    ''' </summary>
    ''' <returns>Boolean -true / false-</returns>
    Public Shared Function IsInternetConnAvailable() As Boolean
        Dim objUrl As New System.Uri("http://www.microsoft.com/")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        objWebReq.Credentials = CredentialCache.DefaultCredentials

        Dim objResp As System.Net.WebResponse = Nothing
        Try
            objResp = objWebReq.GetResponse
            ' A zero length counts as no connection, the same as a failed request; an unknown
            ' length (-1), as in a chunked answer, does not.
            If objResp.ContentLength <> 0 Then
                If objResp IsNot Nothing Then
                    objResp.Close()
                End If
                objWebReq = Nothing
                Return True
            Else
                If objResp IsNot Nothing Then
                    objResp.Close()
                End If
                objWebReq = Nothing
                MessageBox.Show("Sem conexão com a internet!", "Conexão Internet", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Catch ex As Exception
            If objResp IsNot Nothing Then
                objResp.Close()
            End If
            objWebReq = Nothing
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    Private Sub CloseIt()
        Me.Close()
    End Sub

    ''' <summary>
    ''' <para>Gets the informations for the new customer map.</para>
    ''' </summary>
    ''' <remarks>The map loads directly into the wBrowser control.</remarks>
    Friend Sub GetMap()
        Try
            ' Set before the connection check, which blocks the UI thread; the Finally below
            ' restores it on every path.
            Me.TopLevelControl.Cursor = Cursors.WaitCursor

            With Me
                If IsInternetConnAvailable() Then
                    btnPageSetUp.Enabled = True
                    btnPrint.Enabled = True
                    btnGo.Enabled = True
                    Dim sbUrl As New System.Text.StringBuilder

                    Try
                        wBrowser.Refresh(WebBrowserRefreshOption.Completely)

                        sbUrl.Append("http://maps.google.com/maps?q=")
                        ' Comparing a String with Nothing in VB is also true for "", so an empty
                        ' field falls back to the stored default. With street "Rua A", code "1000"
                        ' and city "Porto" the query reads "Rua A, 1000 Porto," URL-encoded, followed
                        ' by the country.
                        sbUrl.Append(System.Uri.EscapeDataString(If(Me.MapCustomerStreet = Nothing, My.Settings.MyAddress & ", ", Me.MapCustomerStreet & ", ")))
                        sbUrl.Append(System.Uri.EscapeDataString(If(Me.MapPostalCode = Nothing, My.Settings.MyPostalCode & " ", Me.MapPostalCode & " ")))
                        sbUrl.Append(System.Uri.EscapeDataString(If(Me.MapCity = Nothing, My.Settings.MyPostalCity & ", ", Me.MapCity & ",")))
                        sbUrl.Append(My.Settings.MyCountry)
                        'output=embed makes the map clean so it will present nice in the application
                        'z=60 makes the map zoomed in to the max
                        sbUrl.Append("&output=embed&z=60")

                        wBrowser.Navigate(sbUrl.ToString())
                        txtAddress.Text = If(Me.MapCustomerStreet = Nothing, My.Settings.MyAddress, Me.MapCustomerStreet)
                        txtPostalCode.Text = If(Me.MapPostalCode = Nothing, My.Settings.MyPostalCode, Me.MapPostalCode)
                        txtPostalCity.Text = If(Me.MapCity = Nothing, My.Settings.MyPostalCity, Me.MapCity)

                        ' Reset so that a later call without fresh values uses the stored default.
                        Me.MapCustomerStreet = Nothing
                        Me.MapPostalCode = Nothing
                        Me.MapCity = Nothing
                        sbUrl = Nothing

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Houve um problema durante a obtenção das informações com o Google Maps")
        Finally
            Me.TopLevelControl.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGo.Click
        Try
            ' Each empty box ends the handler silently, and fields read before it stay stored in
            ' the properties for the next GetMap.
            If String.Compare(Me.txtAddress.Text, "") = 0 Then
                Exit Sub
            Else
                MapCustomerStreet = txtAddress.Text
            End If

            If String.Compare(Me.txtPostalCode.Text, "") = 0 Then
                Exit Sub
            Else
                MapPostalCode = txtPostalCode.Text
            End If


            If String.Compare(Me.txtPostalCity.Text, "") = 0 Then
                Exit Sub
            Else
                MapCity = Me.txtPostalCity.Text
            End If
            GetMap()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Houve um problema durante a obtenção das informações com o Google Maps")
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If String.Compare(wBrowser.Document.Title, Nothing) = 0 Then
            wBrowser.Document.Title = String.Format("{0} ,{1} ,{2}", Me.txtAddress.Text.Trim, Me.txtPostalCode.Text.Trim, Me.txtPostalCity.Text.Trim)
        End If
        wBrowser.ShowPrintPreviewDialog()
    End Sub
    Private Sub btnPageSetUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPageSetUp.Click
        wBrowser.ShowPageSetupDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Deferred so the form closes only after this click handler has returned.
        Me.BeginInvoke(New MethodInvoker(AddressOf CloseIt))
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.txtAddress.Text = My.Settings.MyAddress
        Me.txtPostalCode.Text = My.Settings.MyPostalCode
        Me.txtPostalCity.Text = My.Settings.MyPostalCity
        GetMap()
    End Sub

    Private Sub btnSetDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetDefault.Click
        My.Settings.MyAddress = Me.txtDefaultAddress.Text
        My.Settings.MyPostalCode = Me.txtDefaultZipCode.Text
        My.Settings.MyPostalCity = Me.txtDefaultPostalCity.Text
        My.Settings.Save()

        ' Shows the new default at once, in the map and in the search boxes.
        MapCustomerStreet = My.Settings.MyAddress
        MapPostalCode = My.Settings.MyPostalCode
        MapCity = My.Settings.MyPostalCity
        GetMap()
    End Sub

End Class
