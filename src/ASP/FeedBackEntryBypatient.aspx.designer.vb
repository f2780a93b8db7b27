Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <CompilerGlobalScope()> _
    Public Class pf_feedbackentrybypatient_aspx
        Inherits Global.PF_FeedBackEntryBypatient

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PF/FeedBackEntryBypatient.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PF/FeedBackEntryBypatient.aspx"
                dependencies(1) = "~/PF/FeedBackEntryBypatient.aspx.vb"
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

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Patient Feed Back Entry"))
            Return title
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/LaundryStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            link.Href = "../CSS/wColorPicker.min.css"
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../TV/css/style.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../TV/js/style.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../TV/js/theme.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            link.Href = "../CSS/wPaint.min.css"
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            Dim paintLink, emrLink, laundryLink, jqueryLink, nsLink, colorPickerLink, styleLink, jsStyleLink, themeLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            emrLink = __BuildControl__control4()
            parser.AddParsedSubObject(emrLink)
            laundryLink = __BuildControl__control5()
            parser.AddParsedSubObject(laundryLink)
            jqueryLink = __BuildControl__control6()
            parser.AddParsedSubObject(jqueryLink)
            nsLink = __BuildControl__control7()
            parser.AddParsedSubObject(nsLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 437, True))
            colorPickerLink = __BuildControl__control8()
            parser.AddParsedSubObject(colorPickerLink)
            styleLink = __BuildControl__control9()
            parser.AddParsedSubObject(styleLink)
            jsStyleLink = __BuildControl__control10()
            parser.AddParsedSubObject(jsStyleLink)
            themeLink = __BuildControl__control11()
            parser.AddParsedSubObject(themeLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/wColorPicker.min.js""></script>" & vbCrLf & "    "))
            paintLink = __BuildControl__control12()
            parser.AddParsedSubObject(paintLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(437, 9160, True))
            Return head
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                IP#" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtIpNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtIpNo = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtIpNo"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtIpNo()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 11%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient ID" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPtNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPtNo = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPtNo"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtPtNo()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 11%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient Name" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPtName() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPtName = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPtName"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtPtName()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Gender" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtGender() As HtmlInputText
            Dim input As New HtmlInputText()
            txtGender = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtGender"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control25() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtGender()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control26() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Age" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtAge0() As HtmlInputText
            Dim input As New HtmlInputText()
            txtAge0 = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtAge0"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control27() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtAge0()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
            Dim ipLabelCell As HtmlTableCell = __BuildControl__control18()
            __ctrl.Add(ipLabelCell)
            Dim ageCell As HtmlTableCell
            Dim ipCell As HtmlTableCell = __BuildControl__control19()
            __ctrl.Add(ipCell)
            Dim ptNoLabelCell As HtmlTableCell = __BuildControl__control20()
            __ctrl.Add(ptNoLabelCell)
            Dim ptNoCell As HtmlTableCell = __BuildControl__control21()
            __ctrl.Add(ptNoCell)
            Dim ptNameLabelCell As HtmlTableCell = __BuildControl__control22()
            __ctrl.Add(ptNameLabelCell)
            Dim ptNameCell As HtmlTableCell = __BuildControl__control23()
            __ctrl.Add(ptNameCell)
            Dim genderLabelCell As HtmlTableCell = __BuildControl__control24()
            __ctrl.Add(genderLabelCell)
            Dim genderCell As HtmlTableCell = __BuildControl__control25()
            __ctrl.Add(genderCell)
            Dim ageLabelCell As HtmlTableCell = __BuildControl__control26()
            __ctrl.Add(ageLabelCell)
            ageCell = __BuildControl__control27()
            __ctrl.Add(ageCell)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As HtmlTableRow
            Dim row As New HtmlTableRow()
            __BuildControl__control17(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Room/Bed" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtRoom() As HtmlInputText
            Dim input As New HtmlInputText()
            txtRoom = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtRoom"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtRoom()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control32() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 11%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Admission Date" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtAdmnDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtAdmnDate = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtAdmnDate"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control33() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtAdmnDate()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control34() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 11%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Discharge Date" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDiscDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtDiscDate = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtDiscDate"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtDiscDate()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control36() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Doctor" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDoctor() As HtmlInputText
            Dim input As New HtmlInputText()
            txtDoctor = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtDoctor"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control37() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtDoctor()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control29(ByVal __ctrl As HtmlTableCellCollection)
            Dim roomLabelCell As HtmlTableCell = __BuildControl__control30()
            __ctrl.Add(roomLabelCell)
            Dim roomCell As HtmlTableCell = __BuildControl__control31()
            __ctrl.Add(roomCell)
            Dim admnLabelCell As HtmlTableCell = __BuildControl__control32()
            __ctrl.Add(admnLabelCell)
            Dim admnCell As HtmlTableCell = __BuildControl__control33()
            __ctrl.Add(admnCell)
            Dim discLabelCell As HtmlTableCell = __BuildControl__control34()
            __ctrl.Add(discLabelCell)
            Dim discCell As HtmlTableCell = __BuildControl__control35()
            __ctrl.Add(discCell)
            Dim doctorLabelCell As HtmlTableCell = __BuildControl__control36()
            __ctrl.Add(doctorLabelCell)
            Dim doctorCell As HtmlTableCell = __BuildControl__control37()
            __ctrl.Add(doctorCell)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control28() As HtmlTableRow
            Dim row As New HtmlTableRow()
            __BuildControl__control29(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As HtmlTableRowCollection)
            Dim firstRow As HtmlTableRow = __BuildControl__control16()
            __ctrl.Add(firstRow)
            Dim secondRow As HtmlTableRow = __BuildControl__control28()
            __ctrl.Add(secondRow)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControltblIp() As HtmlTable
            Dim table As New HtmlTable()
            tblIp = table
            table.TemplateControl = Me
            table.ID = "tblIp"
            CType(table, IAttributeAccessor).SetAttribute("class", "TableStyle")
            CType(table, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 10%;" & vbCrLf & "                        margin-bottom: 0px; background-color: rgb(240, 240, 240);" & vbCrLf & "                        box-sizing: border-box;")
            __BuildControl__control15(table.Rows)
            Return table
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control41() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient ID" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpPatientId() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpPatientId = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpPatientId"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control42() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpPatientId()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control43() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 9%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient Name" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpPtName() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpPtName = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpPtName"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control44() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpPtName()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control45() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Gender" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpGender() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpGender = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpGender"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control46() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpGender()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control47() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Age" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpAge1() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpAge1 = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpAge1"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control48() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpAge1()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control40(ByVal __ctrl As HtmlTableCellCollection)
            Dim patientIdLabelCell As HtmlTableCell = __BuildControl__control41()
            __ctrl.Add(patientIdLabelCell)
            Dim patientIdCell As HtmlTableCell = __BuildControl__control42()
            __ctrl.Add(patientIdCell)
            Dim ptNameLabelCell As HtmlTableCell = __BuildControl__control43()
            __ctrl.Add(ptNameLabelCell)
            Dim ptNameCell As HtmlTableCell = __BuildControl__control44()
            __ctrl.Add(ptNameCell)
            Dim genderLabelCell As HtmlTableCell = __BuildControl__control45()
            __ctrl.Add(genderLabelCell)
            Dim genderCell As HtmlTableCell = __BuildControl__control46()
            __ctrl.Add(genderCell)
            Dim ageLabelCell As HtmlTableCell = __BuildControl__control47()
            __ctrl.Add(ageLabelCell)
            Dim ageCell As HtmlTableCell = __BuildControl__control48()
            __ctrl.Add(ageCell)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control39() As HtmlTableRow
            Dim row As New HtmlTableRow()
            __BuildControl__control40(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control51() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 12%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Consultation Room" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpConsRoom() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpConsRoom = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpConsRoom"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control52() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpConsRoom()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control53() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 9%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Consult Date" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpConsDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpConsDate = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpConsDate"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control54() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpConsDate()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control55() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Next Of Kin" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtopNOK() As HtmlInputText
            Dim input As New HtmlInputText()
            txtopNOK = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtopNOK"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control56() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtopNOK()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control57() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Doctor" & vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOpDoctor() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOpDoctor = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOpDoctor"
            CType(input, IAttributeAccessor).SetAttribute("class", "clrtxt")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control58() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 17%")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            input = __BuildControltxtOpDoctor()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return cell
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control50(ByVal __ctrl As HtmlTableCellCollection)
            Dim consRoomLabelCell As HtmlTableCell = __BuildControl__control51()
            __ctrl.Add(consRoomLabelCell)
            Dim consRoomCell As HtmlTableCell = __BuildControl__control52()
            __ctrl.Add(consRoomCell)
            Dim consDateLabelCell As HtmlTableCell = __BuildControl__control53()
            __ctrl.Add(consDateLabelCell)
            Dim consDateCell As HtmlTableCell = __BuildControl__control54()
            __ctrl.Add(consDateCell)
            Dim nokLabelCell As HtmlTableCell = __BuildControl__control55()
            __ctrl.Add(nokLabelCell)
            Dim nokCell As HtmlTableCell = __BuildControl__control56()
            __ctrl.Add(nokCell)
            Dim doctorLabelCell As HtmlTableCell = __BuildControl__control57()
            __ctrl.Add(doctorLabelCell)
            Dim doctorCell As HtmlTableCell = __BuildControl__control58()
            __ctrl.Add(doctorCell)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control49() As HtmlTableRow
            Dim row As New HtmlTableRow()
            __BuildControl__control50(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control38(ByVal __ctrl As HtmlTableRowCollection)
            Dim firstRow As HtmlTableRow = __BuildControl__control39()
            __ctrl.Add(firstRow)
            Dim secondRow As HtmlTableRow = __BuildControl__control49()
            __ctrl.Add(secondRow)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControltblOp() As HtmlTable
            Dim table As New HtmlTable()
            tblOp = table
            table.TemplateControl = Me
            table.ID = "tblOp"
            CType(table, IAttributeAccessor).SetAttribute("style", "width: 100%")
            __BuildControl__control38(table.Rows)
            Return table
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval0() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val0 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val0"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval1() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val1 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val1"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval2() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val2 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val2"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval3() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val3 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val3"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval4() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val4 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val4"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlval5() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            val5 = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "val5"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnptno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnptno = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnptno"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnIpNo() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnIpNo = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnIpNo"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnFormSlNo() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnFormSlNo = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnFormSlNo"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnFBSlNo() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnFBSlNo = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnFBSlNo"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnFbDate() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnFbDate = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnFbDate"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnType = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnType"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDivRank() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            DivRank = div
            div.TemplateControl = Me
            div.ID = "DivRank"
            CType(div, IAttributeAccessor).SetAttribute("style", "color: black; text-align: center; width: 100%;" & vbCrLf & "                        float: left; border-radius: 10px; font-size: 16px; margin-top: -10px;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        &nbsp;" & vbCrLf & "                    "))
            Return div
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grdItemStyle"
            __ctrl.Height = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control60(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grdItemStyle"
            __ctrl.Height = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control61(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control62(ByVal __ctrl As PagerSettings)
            __ctrl.FirstPageText = "First"
            __ctrl.LastPageText = "Last"
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control63(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control67() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control67
            Return literal
        End Function

        Public Sub __DataBind__control67(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As IDataItemContainer
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, IDataItemContainer)
            Dim dataItem As Object = container.DataItem
            literal.SetDataBoundString(0, System.Convert.ToString(dataItem("SiNO"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control68() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidGroup"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control68
            Return hidden
        End Function

        Public Sub __DataBinding__control68(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As IDataItemContainer
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, IDataItemContainer)
            Dim dataItem As Object = container.DataItem
            hidden.Value = System.Convert.ToString(dataItem("GRC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control66(ByVal __ctrl As Control)
            Dim serialLiteral As DataBoundLiteralControl = __BuildControl__control67()
            Dim groupHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(serialLiteral)
            groupHidden = __BuildControl__control68()
            parser.AddParsedSubObject(groupHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control65() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control66), Nothing)
            field.HeaderText = "Sl#"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control70(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control71(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control69() As BoundField
            Dim field As New BoundField()
            field.DataField = "GRC_DESC"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.HeaderText = "Group"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control70(field.HeaderStyle)
            __BuildControl__control71(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control73(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control74(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control72() As BoundField
            Dim field As New BoundField()
            field.DataField = "SGC_DESC"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.HeaderText = "Sub Group"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control73(field.HeaderStyle)
            __BuildControl__control74(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control76(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control75() As BoundField
            Dim field As New BoundField()
            field.DataField = "PFC_OPTION"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.HeaderText = "Option/Question"
            field.ItemStyle.CssClass = "whitespace"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control76(field.HeaderStyle)
            __BuildControl__control77(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control80() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk5"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control79(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control80()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control81(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control82(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control78() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control79), Nothing)
            field.HeaderText = "5"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control81(field.HeaderStyle)
            __BuildControl__control82(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control85() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk4"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control84(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control85()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control86(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control87(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control83() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control84), Nothing)
            field.HeaderText = "4"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control86(field.HeaderStyle)
            __BuildControl__control87(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control90() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk3"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control89(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control90()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control91(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control92(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control88() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control89), Nothing)
            field.HeaderText = "3"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control91(field.HeaderStyle)
            __BuildControl__control92(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control95() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk2"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control94(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control95()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control96(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control97(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control93() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control94), Nothing)
            field.HeaderText = "2"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control96(field.HeaderStyle)
            __BuildControl__control97(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control100() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk1"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control99(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control100()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control101(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control102(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control98() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control99), Nothing)
            field.HeaderText = "1"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control101(field.HeaderStyle)
            __BuildControl__control102(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control105() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chk0"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chk")
            Return checkBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control104(ByVal __ctrl As Control)
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control105()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control106(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "centeralign"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control107(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control103() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control104), Nothing)
            field.HeaderText = "0"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderStyle.CssClass = "centeralign"
            field.Visible = False
            __BuildControl__control106(field.HeaderStyle)
            __BuildControl__control107(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control110() As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRemarks"
            textBox.Height = New Unit(18.0, UnitType.Pixel)
            textBox.TextMode = TextBoxMode.MultiLine
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "resize: none;")
            textBox.CssClass = "txt"
            textBox.Width = New Unit(220.0, UnitType.Pixel)
            textBox.MaxLength = 4000
            Return textBox
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control109(ByVal __ctrl As Control)
            Dim remarksBox As TextBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            remarksBox = __BuildControl__control110()
            parser.AddParsedSubObject(remarksBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control111(ByVal __ctrl As Style)
            __ctrl.Width = New Unit(220.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control112(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(220.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control113(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(220.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control114(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(220.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control108() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control109), Nothing)
            field.HeaderText = "Remarks"
            __BuildControl__control111(field.ControlStyle)
            __BuildControl__control112(field.FooterStyle)
            __BuildControl__control113(field.HeaderStyle)
            __BuildControl__control114(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control64(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = __BuildControl__control65()
            __ctrl.Add(serialField)
            Dim rating0Field, remarksField As TemplateField
            Dim groupField As BoundField = __BuildControl__control69()
            __ctrl.Add(groupField)
            Dim subGroupField As BoundField = __BuildControl__control72()
            __ctrl.Add(subGroupField)
            Dim optionField As BoundField = __BuildControl__control75()
            __ctrl.Add(optionField)
            Dim rating5Field As TemplateField = __BuildControl__control78()
            __ctrl.Add(rating5Field)
            Dim rating4Field As TemplateField = __BuildControl__control83()
            __ctrl.Add(rating4Field)
            Dim rating3Field As TemplateField = __BuildControl__control88()
            __ctrl.Add(rating3Field)
            Dim rating2Field As TemplateField = __BuildControl__control93()
            __ctrl.Add(rating2Field)
            Dim rating1Field As TemplateField = __BuildControl__control98()
            __ctrl.Add(rating1Field)
            rating0Field = __BuildControl__control103()
            __ctrl.Add(rating0Field)
            remarksField = __BuildControl__control108()
            __ctrl.Add(remarksField)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlgrdOptions() As GridView
            Dim grid As New GridView()
            grdOptions = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdOptions"
            grid.AutoGenerateColumns = False
            grid.BorderStyle = BorderStyle.None
            grid.CellPadding = 4
            grid.CssClass = "CommonTable dataTable"
            grid.GridLines = GridLines.None
            CType(grid, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit;")
            grid.Width = New Unit(100.0, UnitType.Percentage)
            Dim keyNames(2) As String
            keyNames(0) = "PFOP_SLNO"
            keyNames(1) = "GR_CODE"
            keyNames(2) = "SG_CODE"
            grid.DataKeyNames = keyNames
            __BuildControl__control59(grid.RowStyle)
            __BuildControl__control60(grid.AlternatingRowStyle)
            __BuildControl__control61(grid.HeaderStyle)
            __BuildControl__control62(grid.PagerSettings)
            __BuildControl__control63(grid.PagerStyle)
            __BuildControl__control64(grid.Columns)
            Return grid
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDivNoContent() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            DivNoContent = div
            div.TemplateControl = Me
            div.ID = "DivNoContent"
            CType(div, IAttributeAccessor).SetAttribute("style", "height: 190px; top: -302px; left: 0px;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return div
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblSignature() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            lblSignature = label
            label.TemplateControl = Me
            label.ID = "lblSignature"
            CType(label, IAttributeAccessor).SetAttribute("style", "color: #a81847;")
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Signature"))
            Return label
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlimgConsentSign() As HtmlImage
            Dim image As New HtmlImage()
            imgConsentSign = image
            image.TemplateControl = Me
            image.ID = "imgConsentSign"
            CType(image, IAttributeAccessor).SetAttribute("class", "ImgDraw")
            image.Src = "../TV/img/PatSignature.png"
            Return image
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtmsg() As HtmlInputText
            Dim input As New HtmlInputText()
            txtmsg = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtmsg"
            CType(input, IAttributeAccessor).SetAttribute("style", "display:none;width:0px;height:0px;border:none;margin-top:5%;float:left;")
            Return input
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnImgEditor() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnImgEditor = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnImgEditor"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnIsSignature() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnIsSignature = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnIsSignature"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As HtmlInputButton
            Dim button As New HtmlInputButton()
            btnSave = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnSave"
            CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Value = "Save [Alt+S]"
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnHiddenSave() As HtmlInputButton
            Dim button As New HtmlInputButton()
            btnHiddenSave = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnHiddenSave"
            CType(button, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSaveAndPrint() As HtmlInputButton
            Dim button As New HtmlInputButton()
            btnSaveAndPrint = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnSaveAndPrint"
            button.Value = "Save & Print"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnPrint() As HtmlInputButton
            Dim button As New HtmlInputButton()
            btnPrint = button
            button.TemplateControl = Me
            button.ID = "btnPrint"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Value = "Print[Alt+P]"
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "P")
            CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;display:none;")
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidbtnSaveandPrint() As HtmlInputButton
            Dim button As New HtmlInputButton()
            hidbtnSaveandPrint = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "hidbtnSaveandPrint"
            CType(button, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim ipTable As HtmlTable
            Dim ipNoHidden, formSlNoHidden, fbSlNoHidden, fbDateHidden, typeHidden As HtmlInputHidden
            Dim rankDiv As HtmlGenericControl
            Dim optionsGrid As GridView
            Dim noContentDiv, signatureLabel As HtmlGenericControl
            Dim signImage As HtmlImage
            Dim opTable As HtmlTable
            Dim msgInput As HtmlInputText
            Dim imgEditorHidden, isSignatureHidden As HtmlInputHidden
            Dim saveButton, hiddenSaveButton, saveAndPrintButton, printButton, hiddenSaveAndPrintButton As HtmlInputButton
            Dim val0Hidden, val1Hidden, val2Hidden, val3Hidden, val4Hidden, val5Hidden, ptNoHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9597, 346, True))
            ipTable = __BuildControltblIp()
            parser.AddParsedSubObject(ipTable)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            opTable = __BuildControltblOp()
            parser.AddParsedSubObject(opTable)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9943, 346, True))
            val0Hidden = __BuildControlval0()
            parser.AddParsedSubObject(val0Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            val1Hidden = __BuildControlval1()
            parser.AddParsedSubObject(val1Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            val2Hidden = __BuildControlval2()
            parser.AddParsedSubObject(val2Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            val3Hidden = __BuildControlval3()
            parser.AddParsedSubObject(val3Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            val4Hidden = __BuildControlval4()
            parser.AddParsedSubObject(val4Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            val5Hidden = __BuildControlval5()
            parser.AddParsedSubObject(val5Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            ptNoHidden = __BuildControlhdnptno()
            parser.AddParsedSubObject(ptNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            ipNoHidden = __BuildControlhdnIpNo()
            parser.AddParsedSubObject(ipNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            formSlNoHidden = __BuildControlhdnFormSlNo()
            parser.AddParsedSubObject(formSlNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            fbSlNoHidden = __BuildControlhdnFBSlNo()
            parser.AddParsedSubObject(fbSlNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            fbDateHidden = __BuildControlhdnFbDate()
            parser.AddParsedSubObject(fbDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            typeHidden = __BuildControlhdnType()
            parser.AddParsedSubObject(typeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            rankDiv = __BuildControlDivRank()
            parser.AddParsedSubObject(rankDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10289, 300, True))
            optionsGrid = __BuildControlgrdOptions()
            parser.AddParsedSubObject(optionsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      " & vbCrLf & "                        "))
            noContentDiv = __BuildControlDivNoContent()
            parser.AddParsedSubObject(noContentDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10589, 400, True))
            signatureLabel = __BuildControllblSignature()
            parser.AddParsedSubObject(signatureLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10989, 286, True))
            signImage = __BuildControlimgConsentSign()
            parser.AddParsedSubObject(signImage)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11275, 437, True))
            msgInput = __BuildControltxtmsg()
            parser.AddParsedSubObject(msgInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            imgEditorHidden = __BuildControlhdnImgEditor()
            parser.AddParsedSubObject(imgEditorHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            isSignatureHidden = __BuildControlhdnIsSignature()
            parser.AddParsedSubObject(isSignatureHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11712, 628, True))
            saveButton = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            hiddenSaveButton = __BuildControlbtnHiddenSave()
            parser.AddParsedSubObject(hiddenSaveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            saveAndPrintButton = __BuildControlbtnSaveAndPrint()
            parser.AddParsedSubObject(saveAndPrintButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
            printButton = __BuildControlbtnPrint()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            hiddenSaveAndPrintButton = __BuildControlhidbtnSaveandPrint()
            parser.AddParsedSubObject(hiddenSaveAndPrintButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input name=""CloseButton"" type=""button"" class=""NewButton"" id=""CloseButton"" value="" Close[Alt+O]""" & vbCrLf & "                    accesskey=""O"" style=""height: 30px; width: 110px;"">" & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
            panel.ID = "UpdatePanel1"
            Return panel
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12340, 441, True))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As pf_feedbackentrybypatient_aspx)
            Me.InitializeCulture()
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

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1474830851
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
