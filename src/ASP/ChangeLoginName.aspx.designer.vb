Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class changeloginname_aspx
        Inherits Global.ChangeLoginName

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/ChangeLoginName.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/ChangeLoginName.aspx"
                dependencies(1) = "~/ChangeLoginName.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "App_Themes/bank_theme1/NewCSS/css/style_IBL.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Change Login Name::"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim link As HtmlLink = __BuildControl__control3()
            Dim title As HtmlTitle
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <base target=""_self"" />" & vbCrLf & "    "))
            title = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 822, True))
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxMessage() As Label
            Dim label As New Label()
            uxMessage = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "uxMessage"
            label.ForeColor = System.Drawing.Color.Red
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxOldLoginName() As TextBox
            Dim textBox As New TextBox()
            uxOldLoginName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxOldLoginName"
            textBox.CssClass = "input"
            textBox.Font.Bold = True
            textBox.MaxLength = 10
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxNewLoginName() As TextBox
            Dim textBox As New TextBox()
            uxNewLoginName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxNewLoginName"
            textBox.CssClass = "input"
            textBox.Font.Bold = True
            textBox.MaxLength = 10
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmNewLoginName() As TextBox
            Dim textBox As New TextBox()
            uxConfirmNewLoginName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxConfirmNewLoginName"
            textBox.CssClass = "input"
            textBox.Font.Bold = True
            textBox.MaxLength = 10
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxChangeLoginName() As Button
            Dim button As New Button()
            uxChangeLoginName = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxChangeLoginName"
            CType(button, IAttributeAccessor).SetAttribute("class", "submit")
            button.Text = "Change Login Name"
            button.Width = New Unit(140.0R, UnitType.Pixel)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxClear() As Button
            Dim button As New Button()
            uxClear = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxClear"
            CType(button, IAttributeAccessor).SetAttribute("class", "submit")
            button.Text = "Clear"
            button.Width = New Unit(59.0R, UnitType.Pixel)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxCancel() As Button
            Dim button As New Button()
            uxCancel = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxCancel"
            CType(button, IAttributeAccessor).SetAttribute("class", "submit")
            button.OnClientClick = "javascript:window.close();return false;"
            button.Text = "Cancel"
            button.Width = New Unit(59.0R, UnitType.Pixel)
            button.TabIndex = 1S
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim message As Label
            Dim oldLoginName, newLoginName, confirmNewLoginName As TextBox
            Dim changeLoginName, clear, cancel As Button
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        <table style=""font-size: 10px; font-weight: bold;border:0px;"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""border :none;"">" & vbCrLf & "                    "))
            message = __BuildControluxMessage()
            parser.AddParsedSubObject(message)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    Old Login Name:" & vbCrLf & "                </td>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    "))
            oldLoginName = __BuildControluxOldLoginName()
            parser.AddParsedSubObject(oldLoginName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    New Login Name:" & vbCrLf & "                </td>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    "))
            newLoginName = __BuildControluxNewLoginName()
            parser.AddParsedSubObject(newLoginName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    Confirm New Login Name:" & vbCrLf & "                </td>" & vbCrLf & "                <td style=""border :none;"">" & vbCrLf & "                    "))
            confirmNewLoginName = __BuildControluxConfirmNewLoginName()
            parser.AddParsedSubObject(confirmNewLoginName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""border :none;"">" & vbCrLf & "                    "))
            changeLoginName = __BuildControluxChangeLoginName()
            parser.AddParsedSubObject(changeLoginName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            clear = __BuildControluxClear()
            parser.AddParsedSubObject(clear)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            cancel = __BuildControluxCancel()
            parser.AddParsedSubObject(cancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As changeloginname_aspx)
            __ctrl.Theme = "bank_theme1"
            InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 893837365
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
