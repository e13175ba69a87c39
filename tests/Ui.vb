Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: clicks, and answers to the modal dialogs they open.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Runs act; the first modal dialog that it opens is handed to answer from a timer that ticks
    ''' inside the dialog's own message loop.
    ''' </summary>
    Sub WithDialog(ByVal answer As Action(Of Form), ByVal act As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible Then
                                       t.Stop()
                                       answer(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
    End Sub

    ''' <summary>Clicks the button of a dialog whose text is one of texts.</summary>
    Sub Press(ByVal dialog As Control, ParamArray texts As String())
        For Each c As Control In dialog.Controls
            If TypeOf c Is Button AndAlso texts.Contains(c.Text.Replace("&", "")) Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
            Press(c, texts)
        Next
    End Sub

    ''' <summary>
    ''' Lays the working folder's C:\IxvaRen afresh from the files that ship with the program.
    ''' </summary>
    Sub ResetIxvaRen()
        IO.Directory.CreateDirectory("C:/IxvaRen")
        For Each f In IO.Directory.GetFiles("IxvaRen")
            IO.File.Copy(f, "C:/IxvaRen/" & IO.Path.GetFileName(f), True)
        Next
    End Sub

    ''' <summary>The MDI child of type T that a menu click opened.</summary>
    Function Child(Of T As Form)(ByVal main As Form) As T
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

End Module
