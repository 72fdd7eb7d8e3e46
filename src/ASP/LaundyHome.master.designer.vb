Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' The laundry module's master page, built in code as the ASP.NET compiler builds one from its markup.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class laundry_laundyhome_master
        Inherits Global.System.Web.UI.MasterPage

        Private Const HeadScript As String = "
    <script type=""text/javascript"">
        function ShowError(title, message) {
            alert(title + '\n' + message);
        }
    </script>
    <script type=""text/javascript"" src=""../stubs/calendar.js""></script>
    "

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Laundry/LaundyHome.master"
            Me.ContentPlaceHolders.Add("head")
            Me.ContentPlaceHolders.Add("contentplaceholder1")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolder(ByVal id As String) As ContentPlaceHolder
            Dim ctl As ContentPlaceHolder = New ContentPlaceHolder()
            ctl.ID = id
            If Me.ContentTemplates IsNot Nothing AndAlso Me.ContentTemplates.Contains(id) Then
                Me.InstantiateInContentPlaceHolder(ctl, CType(Me.ContentTemplates(id), ITemplate))
            End If
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead() As HtmlHead
            Dim ctl As HtmlHead = New HtmlHead("head")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(HeadScript))
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("head"))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctl As HtmlForm = New HtmlForm()
            ctl.ID = "form1"
            Dim scriptManager As ScriptManager = New ScriptManager()
            scriptManager.ID = "ScriptManager1"
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("ContentPlaceHolder1"))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As laundry_laundyhome_master)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlHead())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body style=""padding-top: 40px;"">" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
