Imports System.Reflection

' The forms share the data files and one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the forms as a user would: clicks through the controls' own Click events, and looks
''' into a dialog that a click opens with ShowDialog while it is open, then closes it.
''' </summary>
Friend Module Driver

    Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    Sub WhileOpen(Of T As Form)(ByVal open As Action, ByVal inspect As Action(Of T))
        Dim failure As Exception = Nothing
        Dim seen As Boolean = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is T Then
                        timer.Stop()
                        seen = True
                        Try
                            inspect(DirectCast(f, T))
                        Catch ex As Exception
                            failure = ex
                        End Try
                        f.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        open()
        timer.Dispose()
        Assert.True(seen, GetType(T).Name & " did not open")
        If failure IsNot Nothing Then Throw failure
    End Sub

End Module

''' <summary>
''' Puts the shipped data files where the program reads them for one test, and afterwards puts
''' back whatever was installed there.
''' </summary>
Friend Class ShippedData
    Implements IDisposable

    Public Shared ReadOnly Paths As String() = {frmTeams.xml_teams, frmGroups.gr_xml, frmGroups.res_xml, frmPlayOff.playoff_xml}
    Private ReadOnly installed As New Dictionary(Of String, Byte())

    Public Sub New()
        For Each installedPath In Paths
            If File.Exists(installedPath) Then installed(installedPath) = File.ReadAllBytes(installedPath)
            File.Copy(Shipped(installedPath), installedPath, True)
        Next
    End Sub

    Public Shared Function Shipped(ByVal installedPath As String) As String
        Return Path.Combine("data", installedPath.Substring(installedPath.LastIndexOf("\"c) + 1))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each installedPath In Paths
            If installed.ContainsKey(installedPath) Then
                File.WriteAllBytes(installedPath, installed(installedPath))
            Else
                File.Delete(installedPath)
            End If
        Next
    End Sub

End Class
