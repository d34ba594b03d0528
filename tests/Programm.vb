Imports System.Configuration
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Works one program's operator window as a user would: on a thread of its own, in a new working
''' directory that is also the data folder, with the settings at their defaults. The program's
''' timer is stopped, so each tick comes from the test.
''' </summary>
Friend Class Programm

    Friend ReadOnly Name As String
    Friend ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "programmtest-" & Guid.NewGuid().ToString("N"))
    Friend ReadOnly Einstellungen As ApplicationSettingsBase
    Friend Haupt As Form
    Private ReadOnly Baugruppe As Assembly

    Private Sub New(name As String)
        Me.Name = name
        Baugruppe = If(name = "AlneRia", GetType(AlneRia.Frm_hauptform), GetType(CysaVo.Frm_hauptform)).Assembly
        Einstellungen = CType(Baugruppe.GetType(name & ".My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
    End Sub

    Shared Sub Mit(name As String, test As Action(Of Programm))
        Dim p As New Programm(name)
        Dim fehler As ExceptionDispatchInfo = Nothing
        Dim vorher = Environment.CurrentDirectory
        Directory.CreateDirectory(p.Ordner)
        Environment.CurrentDirectory = p.Ordner
        ' Set one by one: under Mono, Reset() can keep values that the test before saved.
        For Each einstellung As SettingsProperty In p.Einstellungen.Properties
            p.Einstellungen(einstellung.Name) = ComponentModel.TypeDescriptor.GetConverter(einstellung.PropertyType).ConvertFromInvariantString(CStr(einstellung.DefaultValue))
        Next
        p.Einstellungen("FlexX_Datenverzeichnis") = p.Ordner
        Dim faden As New Thread(Sub()
                                    Try
                                        test(p)
                                    Catch ex As Exception
                                        fehler = ExceptionDispatchInfo.Capture(If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex))
                                    End Try
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Sub)
        faden.SetApartmentState(ApartmentState.STA)
        faden.Start()
        faden.Join()
        Environment.CurrentDirectory = vorher
        Directory.Delete(p.Ordner, True)
        If fehler IsNot Nothing Then fehler.Throw()
    End Sub

    ''' <summary>Opens a new operator window, as the program does on its start.</summary>
    Sub Starte()
        Haupt = CType(Activator.CreateInstance(Baugruppe.GetType(Name & ".Frm_hauptform")), Form)
        Haupt.Show()
        CType(Haupt.GetType().GetProperty("Timer1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Haupt), System.Windows.Forms.Timer).Enabled = False
    End Sub

    Function Anzeige() As Form
        Return Application.OpenForms("Frm_anzeige")
    End Function

    Shared Function Element(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Shared Function Nummern(form As Form, liste As String) As String()
        Return Element(Of ListView)(form, liste).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Each key reaches the operator window as KeyPress and KeyUp; vbLf is the Enter key.</summary>
    Sub Tippe(tasten As String)
        For Each taste In tasten
            If taste = vbLf Then
                Rufe(Haupt, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Else
                Rufe(Haupt, "OnKeyPress", New KeyPressEventArgs(taste))
                Rufe(Haupt, "OnKeyUp", New KeyEventArgs(CType(AscW(taste), Keys)))
            End If
        Next
    End Sub

    ''' <summary>A click on a number in one of the operator window's lists.</summary>
    Sub Klicke(liste As String, nummer As String)
        Dim lv = Element(Of ListView)(Haupt, liste)
        lv.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = nummer).Selected = True
        Rufe(lv, "OnClick", EventArgs.Empty)
    End Sub

    Sub Knopf(name As String)
        Element(Of Button)(Haupt, name).PerformClick()
    End Sub

    Sub Tick()
        Rufe(Haupt, "Timer1_Tick", Haupt, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Opens the settings dialog with its button in the operator window; einstellen works on the
    ''' open dialog, which is then closed with its save button.
    ''' </summary>
    Sub Einstellen(einstellen As Action(Of Form))
        Dim fehler As Exception = Nothing
        Haupt.BeginInvoke(Sub()
                              Dim konfig = Application.OpenForms("Frm_konfig")
                              Try
                                  einstellen(konfig)
                              Catch ex As Exception
                                  fehler = ex
                              End Try
                              Element(Of Button)(konfig, "btn_close").PerformClick()
                          End Sub)
        Knopf("btn_config")
        If fehler IsNot Nothing Then ExceptionDispatchInfo.Capture(fehler).Throw()
    End Sub

    Shared Sub Rufe(ziel As Object, methode As String, ParamArray argumente As Object())
        ziel.GetType().GetMethod(methode, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(ziel, argumente)
    End Sub

End Class
