' Switches the running thread's culture and then reapplies a form's localized resources to the
' form, its child controls and tool strip items. SetLanguage sets the cultures first, so the
' resource manager it builds resolves against the new UI culture. It then walks the control tree
' through three ApplyResouce overloads that recurse into child controls, ToolStrip items and
' drop-down sub-items. Each element is matched to resources by its Name.
Imports System.ComponentModel


Public Class LanguageHelper

    ''' <summary>
    ''' 设置语言
    ''' </summary>
    ''' <param name="languageName"></param>
    ''' <param name="frm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        ' An unknown culture name throws from GetCultureInfo before anything changes. A failure
        ' later in resource application leaves both cultures already switched but still returns
        ' False.
        Try
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)

            'frm.GetType()获取窗体类型

            Dim rm As New ComponentModel.ComponentResourceManager(frm.GetType)
            ' "$this" is the key the designer uses for the form itself, so the form's own Text and
            ' size are refreshed before its children.
            rm.ApplyResources(frm, "$this")
            ApplyResouce(frm, rm)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 设置控件Name/text/tootTips...属性，Text(Dispaly)内容将保存在配置文件中  
    ''' 对于GetResouceText方法，可根据Name参数返回保存在配置文件的Text内容,
    ''' ToolStripMenuItem,ToolStrip,ToolStripDownItem,ToolStripItem,按钮菜单需递归操作。
    ''' Control:所有控件，把Designer.vb 文件的    resources.ApplyResources(Me.UibusData, "UibusData")赋值给子控件
    ''' </summary>
    ''' <param name="control">当前控件对象</param>
    ''' <param name="res">资源文件</param>
    ''' <remarks></remarks>
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentModel.ComponentResourceManager)

        '重新设置控件属性

        For Each c As Control In control.Controls
            ' Controls with an empty or unmatched Name get no resources here but are still
            ' recursed into.
            res.ApplyResources(c, c.Name)
            ApplyResouce(c, res)
            ' ToolStrip items are not in Controls, so the cast selects the ToolStrip overload to
            ' reach them. Or evaluates both type checks, and either result admits subclasses such
            ' as MenuStrip.
            If c.GetType Is GetType(ToolStrip) Or c.GetType.IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(CType(c, ToolStrip), res)
            End If
        Next

    End Sub

    ''' <summary>
    ''' 设置ToolStrip控件的项 
    ''' </summary>
    ''' <param name="toolstrip"></param>
    ''' <param name="resources"></param>
    ''' <remarks></remarks>
    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentModel.ComponentResourceManager)

        '设置ToolStrip控件下面的项
        If toolstrip.Items.Count > 0 Then

            ' Each item goes to the ToolStripItem overload, which handles any nested drop-down
            ' items.
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If

    End Sub
    ''' <summary>
    ''' 设置菜单项的子菜单 
    ''' </summary>
    ''' <param name="item">父项</param>
    ''' <param name="resources">资源文件</param>
    ''' <remarks></remarks>
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentModel.ComponentResourceManager)

        '设置ToolStripItem项的属性 
        '设置ToolStripMenuItem的Name属性
        resources.ApplyResources(item, item.Name)

        '设置ToolStripItem的子项的属性 
        If item.GetType.IsSubclassOf(GetType(ToolStripDropDownItem)) Then

            ' The cast is safe only because the check above proved the type derives from
            ' ToolStripDropDownItem.
            Dim dropDownItem As ToolStripDropDownItem = CType(item, ToolStripDropDownItem)

            '设置ToolStripMenuItem的子项文本
            If dropDownItem.DropDownItems.Count > 0 Then

                ' Recursion follows submenus to any depth, ending at items with no drop-down
                ' children.
                For Each ChildItem As ToolStripItem In dropDownItem.DropDownItems
                    ApplyResouce(ChildItem, resources)
                Next
            End If
        End If

    End Sub
End Class
