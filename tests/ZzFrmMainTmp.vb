Imports AlroVia
Public Class ZzFrmMainTmp
    <Fact>
    Public Sub AllNew()
        Dim fonts As String = IO.Path.Combine(Application.StartupPath, "fonts.h")
        If Not IO.File.Exists(fonts) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fonts.h"), fonts)
        Dim m As FrmMain = Global.AlroVia.My.MyProject.Forms.FrmMain
        m.Show()
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is FrmMsgBox Then f.DialogResult = DialogResult.OK
                                   If f.Modal AndAlso Not TypeOf f Is FrmMsgBox Then Console.WriteLine("MODAL " & f.GetType().Name & " " & f.Text) : f.Close()
                               Next
                           End Sub
        t.Start()
        For Each it As ToolStripItem In m.NewToolStripMenuItem.DropDownItems
            If TypeOf it Is ToolStripSeparator Then Continue For
            Try
                it.PerformClick()
                Dim n As TreeNode = m.TreeView1.Nodes(0)
                Console.WriteLine("NEW " & it.Text & " -> " & InitValue(0) & " root=" & n.Text & " nodes=" & m.TreeView1.GetNodeCount(True))
                ' select first leaf
                Dim leaf As TreeNode = n
                While leaf.Nodes.Count > 0 : leaf = leaf.Nodes(0) : End While
                m.TreeView1.SelectedNode = leaf
                Application.DoEvents()
                Dim page As Object = If(TypeOf InitValue(0) Is String AndAlso InitValue(0).ToString().Contains("00") AndAlso (InitValue(0).ToString().EndsWith("800") Or InitValue(0).ToString().EndsWith("700")), CObj(fr), CObj(CommonPrj.Common.fr))
                Console.WriteLine("   leaf " & leaf.Name & " page=" & If(page Is Nothing, "none", page.GetType().Name))
            Catch ex As Exception
                Console.WriteLine("NEW " & it.Text & " EX " & ex.ToString())
            End Try
        Next
        For Each key As String In {"Load", "Mains", "General measurement settings"}
        Next
        t.Dispose()
        m.Dispose()
    End Sub
End Class
