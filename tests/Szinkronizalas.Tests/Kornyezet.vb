Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Every test body runs on one STA thread, so that the program's default form instances, which
''' are per thread, are the same for the test and for the forms it opens. The working folder holds
''' the program's own files as "C:/Program Files/zenmevex/...", as the README's start does.
''' </summary>
Public Module Kornyezet
    Public ReadOnly Mappa As String = Path.Combine(Path.GetTempPath(), "szinkronizalas-teszt-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Sajat As String = "C:/Program Files/zenmevex/Szinkronizalas/"
    Private ReadOnly munkak As New BlockingCollection(Of Action)
    Private szal As Thread

    Public Sub Futtat(ByVal munka As Action)
        If szal Is Nothing Then
            szal = New Thread(Sub()
                                  For Each m In munkak.GetConsumingEnumerable()
                                      m()
                                  Next
                              End Sub)
            szal.SetApartmentState(ApartmentState.STA)
            szal.IsBackground = True
            szal.Start()
        End If
        Dim hiba As Exception = Nothing
        Using kesz As New ManualResetEventSlim()
            munkak.Add(Sub()
                           Try
                               Ujrakezd()
                               munka()
                           Catch ex As Exception
                               hiba = ex
                           Finally
                               ' Every default form instance goes, so that no window's state
                               ' reaches the next test.
                               For Each p In GetType(Szinkronizalas.My.MyProject.MyForms).GetProperties()
                                   p.SetValue(Szinkronizalas.My.MyProject.Forms, Nothing)
                               Next
                           End Try
                           kesz.Set()
                       End Sub)
            kesz.Wait()
        End Using
        If hiba IsNot Nothing Then Throw New Exception(hiba.Message, hiba)
    End Sub

    ''' <summary>An empty working folder with 7-Zip in its place, as stubs/start.sh lays it.</summary>
    Private Sub Ujrakezd()
        Szinkronizalas.My.MyApplication.DatumFormatum()
        ' As the program's AuthenticationMode.Windows does: My.User.Name is "host\user".
        Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        Directory.SetCurrentDirectory(Path.GetTempPath())
        If Directory.Exists(Mappa) Then Directory.Delete(Mappa, True)
        Directory.CreateDirectory(Mappa & "/" & Sajat)
        Directory.SetCurrentDirectory(Mappa)
        File.Copy("/usr/bin/7za", "C:/Program Files/zenmevex/7za.exe")
        File.Copy("/usr/bin/7za", "C:/Program Files/zenmevex/7za")
    End Sub

    ''' <summary>Pumps messages until feltetel holds, for at most mp seconds.</summary>
    Public Function Var(ByVal feltetel As Func(Of Boolean), Optional ByVal mp As Double = 20) As Boolean
        Dim vege = DateTime.Now.AddSeconds(mp)
        While DateTime.Now < vege
            If feltetel() Then Return True
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return feltetel()
    End Function

    ''' <summary>
    ''' A settings file in SaveState's order with the given filters, tasks and programs
    ''' ("name|ticked|paths" each), then the main window opened as the program opens it.
    ''' </summary>
    Public Function Ablak(ByVal szurok As String(), ByVal feladatok As String(), Optional ByVal programok As String() = Nothing) As Szinkronizalas.Form1
        File.WriteAllText(Sajat & "szinkronizal.skr", Beallitasok(szurok, feladatok, If(programok, {})) & vbCrLf)
        Dim f = Szinkronizalas.My.MyProject.Forms.Form1
        f.Show()
        Var(Function() f.Opacity = 1, 5)
        Return f
    End Function

    Public Function Beallitasok(ByVal szurok As String(), ByVal feladatok As String(), ByVal programok As String()) As String
        Dim s = "0<>0<>1<>2<>0<>1<>True<>False<>False<>False<>False<>1<><>" & String.Concat(Enumerable.Repeat("<>", 14)) & "True<>True<>False<><><><>"
        s &= szurok.Length & "<>" & String.Concat(szurok.Select(Function(x) x.Replace("|", "<>") & "<>")) & "True<>"
        s &= feladatok.Length & "<>" & String.Concat(feladatok.Select(Function(x) x.Split("|"c)(0) & "<>" & x.Split("|"c)(1) & "<>"))
        s &= programok.Length & "<>" & String.Concat(programok.Select(Function(x) x.Split("|"c)(0) & "<>" & x.Split("|"c)(1) & "<>"))
        s &= String.Concat(feladatok.Select(Function(x) x.Split("|"c)(2) & "<>")) & "_<>1. kicsomagolás<>_"
        s &= String.Concat(programok.Select(Function(x) x.Split("|"c)(2) & "<>")) & "_"
        Return s & "Naponta<>False<>12<>0<><><>*.*;<>False<><>;<><><><>1<>Óránként<>False<>False<>"
    End Function

    ''' <summary>
    ''' Answers for the user: while the test pumps messages (Var), the first open window that
    ''' feltetel picks gets teendo on its own thread (a dialog shown from a worker has its own).
    ''' MessageBoxes and the file and folder dialogs (CommonDialog) are picked by their type name.
    ''' </summary>
    Public Sub Ablakra(ByVal feltetel As Func(Of Form, Boolean), ByVal teendo As Action(Of Form))
        Dim idozito As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler idozito.Tick, Sub()
                                     For Each ablak As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If ablak.Visible AndAlso feltetel(ablak) Then
                                             idozito.Stop()
                                             ablak.BeginInvoke(teendo, ablak)
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        idozito.Start()
    End Sub

    Public Function Tipusu(ByVal nev As String) As Func(Of Form, Boolean)
        Return Function(ablak) ablak.GetType().FullName.Contains(nev)
    End Function

    ''' <summary>The next message box is answered with valasz.</summary>
    Public Sub MsgBoxValasz(ByVal valasz As DialogResult)
        Ablakra(Tipusu("MessageBox"), Sub(ablak) ablak.DialogResult = valasz)
    End Sub
End Module
