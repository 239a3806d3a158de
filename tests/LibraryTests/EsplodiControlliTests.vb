''' <summary>
''' Builds small control trees on a form and checks which controls EsplodoControlli collects, and in
''' what order, starting from the form, for each TipoControllo filter. The filters tested are the
''' default, text boxes, containers, tab controls and the chain of containers. The first tree puts a
''' group box inside a tab page. The second puts a panel beside a tab control.
''' </summary>
Public Class EsplodiControlliTests
    ' Form > TabControl > TabPage (txtB, GroupBox(txtA, btnOk, lbl))
    Private Shared Function Nomi(c As Collection) As String
        ' Joins the collected names in collection order, so each assertion checks both which
        ' controls were found and their sequence.
        Return String.Join(",", c.Cast(Of Control).Select(Function(x) x.Name))
    End Function

    <Fact>
    Public Sub EsplodoControlli_WalksTabPagesAndGroupBoxes()
        Using f As New Form With {.Name = "frm"}
            Dim grp As New GroupBox With {.Name = "grp"}
            grp.Controls.AddRange({New TextBox With {.Name = "txtA"}, New Button With {.Name = "btnOk"}, New Label With {.Name = "lbl"}})
            Dim pag As New TabPage With {.Name = "pag"}
            pag.Controls.AddRange({New TextBox With {.Name = "txtB"}, grp})
            Dim tab As New TabControl With {.Name = "tab"}
            tab.TabPages.Add(pag)
            f.Controls.Add(tab)
            Dim ec As New EvvaTor.EsplodiControlli
            Dim ctl As Control = f
            ' The default result holds the text boxes and the label but not the button. The
            ' container list leaves out the tab control itself.
            Assert.Equal("txtB,txtA,lbl", Nomi(ec.EsplodoControlli(ctl)))
            Assert.Equal("txtB,txtA", Nomi(ec.EsplodoControlli(ctl, EvvaTor.EsplodiControlli.TipoControllo.TipoTextBox)))
            Assert.Equal("frm,pag,grp", Nomi(ec.EsplodoControlli(ctl, EvvaTor.EsplodiControlli.TipoControllo.TipoContenitore)))
        End Using
    End Sub

    <Fact>
    Public Sub EsplodoControlli_PanelsTabControlFilterAndContainerPath()
        ' Form > Panel (txtC), TabControl > TabPage (txtB)
        Using f As New Form With {.Name = "frm"}
            Dim pnl As New Panel With {.Name = "pnl"}
            pnl.Controls.Add(New TextBox With {.Name = "txtC"})
            Dim pag As New TabPage With {.Name = "pag"}
            pag.Controls.Add(New TextBox With {.Name = "txtB"})
            Dim tab As New TabControl With {.Name = "tab"}
            tab.TabPages.Add(pag)
            f.Controls.AddRange({pnl, tab})
            Dim ec As New EvvaTor.EsplodiControlli
            Dim ctl As Control = f
            Assert.Equal("txtC,txtB", Nomi(ec.EsplodoControlli(ctl)))
            Assert.Equal("txtC,txtB", Nomi(ec.EsplodoControlli(ctl, EvvaTor.EsplodiControlli.TipoControllo.TipoTextBox)))
            ' Only the tab control comes back for its own filter, although the tab page is a
            ' control inside it.
            Assert.Equal("tab", Nomi(ec.EsplodoControlli(ctl, EvvaTor.EsplodiControlli.TipoControllo.TipoTabControl)))
            ' The container path includes the tab control and then its page, unlike the container
            ' filter in the first test, which gave only frm, pag and grp.
            Assert.Equal("frm,pnl,tab,pag", Nomi(ec.EsplodoControlli(ctl, EvvaTor.EsplodiControlli.TipoControllo.TipoPercorsoContenitori)))
        End Using
    End Sub
End Class
