Option Explicit On

Imports System.Drawing
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class laundry_yrlyunifromreqgenerator_aspx
    Inherits Global.Laundry_YrlyUnifromReqGenerator
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Laundry/YrlyUnifromReqGenerator.aspx"
        If Not __initialized Then
            Dim dependencies(1) As String
            dependencies(0) = "~/Laundry/YrlyUnifromReqGenerator.aspx"
            dependencies(1) = "~/Laundry/YrlyUnifromReqGenerator.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("Uniform Request from HR/HOD"))
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As New HtmlLink()
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        link.Href = "../Img/favicon.ico"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/LaundryStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControl__control3()
        Dim favicon, styleSheet, themeSheet As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        favicon = __BuildControl__control4()
        parser.AddParsedSubObject(favicon)
        styleSheet = __BuildControl__control5()
        parser.AddParsedSubObject(styleSheet)
        themeSheet = __BuildControl__control6()
        parser.AddParsedSubObject(themeSheet)
        head.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
        Return head
    End Function

    Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf &
            "    <script type=""text/javascript"" src=""../javascript/jquery/jquery.min.js""></script>" & vbCrLf &
            "    <script type=""text/javascript"" src=""../javascript/jquery-ui/jquery-ui.min.js""></script>" & vbCrLf &
            "    <script type=""text/javascript"" src=""../Scripts/Laundry.js""></script>" & vbCrLf &
            "    <script type=""text/javascript"">" & vbCrLf &
            "        function AddRow() {" & vbCrLf &
            "            if ($('#cmdSave').val() == ""Update"")" & vbCrLf &
            "                return;" & vbCrLf &
            "            if ($('#txtName').val() == """") {" & vbCrLf &
            "                alert(""Enter the Name."")" & vbCrLf &
            "                $('#txtName').focus();" & vbCrLf &
            "                return false;" & vbCrLf &
            "            }" & vbCrLf &
            "            if ($('#txtDepartment').val() == """") {" & vbCrLf &
            "                alert(""Select the Department."")" & vbCrLf &
            "                $('#txtDepartment').focus();" & vbCrLf &
            "                return false;" & vbCrLf &
            "            }" & vbCrLf &
            vbCrLf &
            "            $('#")
        __w.Write(cmdSave.ClientID)
        __w.Write("').val('Add To List');" & vbCrLf &
            vbCrLf &
            "                return true;" & vbCrLf &
            vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "    </script>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManger1 = manager
        manager.ID = "ScriptManger1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim progress As New UpdateProgress()
        UpdateProgess1 = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
        progress.ID = "UpdateProgess1"
        If TypeOf progress Is IAttributeAccessor Then DirectCast(progress, IAttributeAccessor).SetAttribute("style", "top:-56px")
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLoadEmployes() As HtmlInputButton
        Dim button As New HtmlInputButton()
        btnLoadEmployes = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnLoadEmployes"
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRefDate() As HtmlInputText
        Dim input As New HtmlInputText()
        txtRefDate = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("onclick", "NewCal('txtRefDate', 'dd/MM/yyyy')")
        input.ID = "txtRefDate"
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHR() As ListItem
        Dim item As New ListItem()
        HR = item
        DirectCast(item, IAttributeAccessor).SetAttribute("id", "HR")
        item.Text = "HR"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHOD() As ListItem
        Dim item As New ListItem()
        HOD = item
        DirectCast(item, IAttributeAccessor).SetAttribute("id", "HOD")
        item.Text = "HOD"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbType() As HtmlSelect
        Dim selectControl As New HtmlSelect()
        cmbType = selectControl
        selectControl.TemplateControl = Me
        selectControl.ID = "cmbType"
        DirectCast(selectControl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        DirectCast(selectControl, IAttributeAccessor).SetAttribute("style", "width:55%")
        Dim hrItem As ListItem = __BuildControlHR()
        Dim hodItem As ListItem
        Dim parser As IParserAccessor = selectControl
        parser.AddParsedSubObject(hrItem)
        hodItem = __BuildControlHOD()
        parser.AddParsedSubObject(hodItem)
        Return selectControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As HtmlInputText
        Dim input As New HtmlInputText()
        txtName = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("autofocus", "autofocus")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
        input.ID = "txtName"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width:70%")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHidReqById() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        HidReqById = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "HidReqById"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDepartment() As HtmlInputText
        Dim input As New HtmlInputText()
        txtDepartment = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
        input.ID = "txtDepartment"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width:55%")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDepartmentId() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidDepartmentId = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDepartmentId"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRemark() As HtmlInputText
        Dim input As New HtmlInputText()
        txtRemark = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 65%;")
        input.ID = "txtRemark"
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "                                    <table style=""width: 100%"" cellspacing=""0"" cellpadding=""4"" rules=""all"" border=""1""" & vbCrLf &
            "                                        id=""GdsGrid"">" & vbCrLf &
            "                                        <tr class=""GridHeader"">" & vbCrLf &
            "                                            <th align=""Left"" style=""width: 4%;"">" & vbCrLf &
            "                                                SL.NO" & vbCrLf &
            "                                            </th>" & vbCrLf &
            "                                            <th allign=""Left"" style=""width: 5%;"">" & vbCrLf &
            "                                                Name" & vbCrLf &
            "                                            </th>" & vbCrLf &
            "                                            <th style=""width: 5%;"">" & vbCrLf &
            "                                                Item" & vbCrLf &
            "                                            </th>" & vbCrLf &
            "                                            <th style=""width: 1%;"">" & vbCrLf &
            "                                                Quantity" & vbCrLf &
            "                                            </th>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                <tr cursor: pointer;"">" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(2, vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control11
        Return literal
    End Function

    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = DirectCast(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Container.DataItem("EMC_NAME"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidEmpCode"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control12
        Return hidden
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = DirectCast(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("EM_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtItem"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width:95%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidItemCode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 25%;text-align:right;")
        input.ID = "txtQuantity"
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control11()
        Dim empCode As HtmlInputHidden
        Dim itemText As HtmlInputText
        Dim itemCode As HtmlInputHidden
        Dim quantity As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
        empCode = __BuildControl__control12()
        parser.AddParsedSubObject(empCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        itemText = __BuildControl__control13()
        parser.AddParsedSubObject(itemText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        itemCode = __BuildControl__control14()
        parser.AddParsedSubObject(itemCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                   <td style=""text-align:right;"">" & vbCrLf & "                                        "))
        quantity = __BuildControl__control15()
        parser.AddParsedSubObject(quantity)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRptrequestGenerator() As Repeater
        Dim rpt As New Repeater()
        RptrequestGenerator = rpt
        rpt.TemplateControl = Me
        rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
        rpt.ID = "RptrequestGenerator"
        Return rpt
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmdSave() As Button
        Dim button As New Button()
        cmdSave = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "cmdSave"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "width: 100%; cursor: pointer;height:30px;")
        button.Text = "Save [Alt+S]"
        button.AccessKey = "S"
        button.TabIndex = 10
        button.CssClass = "NewButton"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmdClose() As Button
        Dim button As New Button()
        cmdClose = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "cmdClose"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "width: 100%; cursor: pointer;height:30px;")
        button.Text = "Close [Alt+O]"
        button.AccessKey = "O"
        button.TabIndex = 13
        button.CssClass = "NewButton"
        button.UseSubmitBehavior = False
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivBottomSave() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivBottomSave = div
        div.TemplateControl = Me
        div.ID = "DivBottomSave"
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "LGBorder")
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "position: fixed; bottom: 1px;min-height:0px;height:8%;" & vbCrLf & "                left: 0px;background-color: rgb(240, 240, 240); width: 100%; padding: 10px;box-sizing:border-box")
        Dim saveButton, closeButton As Button
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       <table style=""width:20%;margin-left:75%;"" border=""0"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""width:10%"">" & vbCrLf & "                                    "))
        saveButton = __BuildControlcmdSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                              <td style=""width:10%"">" & vbCrLf & "                                    "))
        closeButton = __BuildControlcmdClose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLBLmsg() As Label
        Dim label As New Label()
        LBLmsg = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LBLmsg"
        label.Visible = False
        label.ForeColor = Color.Green
        label.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Point))
        label.Text = ""
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim loadButton As HtmlInputButton
        Dim bottomDiv As HtmlGenericControl
        Dim msgLabel As Label
        Dim refDate As HtmlInputText
        Dim typeSelect As HtmlSelect
        Dim nameText As HtmlInputText
        Dim reqById As HtmlInputHidden
        Dim departmentText As HtmlInputText
        Dim departmentId As HtmlInputHidden
        Dim remarkText As HtmlInputText
        Dim rpt As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                "))
        loadButton = __BuildControlbtnLoadEmployes()
        parser.AddParsedSubObject(loadButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            <div class=""LGBorder"">" & vbCrLf &
            "                <table style=""width: 100%;"" border=""0"">" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td style=""width: 20%;"">" & vbCrLf &
            "                            Requested On" & vbCrLf &
            "                            "))
        refDate = __BuildControltxtRefDate()
        parser.AddParsedSubObject(refDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                  <td style=""width:20%;"">" & vbCrLf & "                                        Requested By" & vbCrLf & "                                        "))
        typeSelect = __BuildControlcmbType()
        parser.AddParsedSubObject(typeSelect)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                  <td style=""width:20%;"">" & vbCrLf & "                                        Name" & vbCrLf & "                                        "))
        nameText = __BuildControltxtName()
        parser.AddParsedSubObject(nameText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        reqById = __BuildControlHidReqById()
        parser.AddParsedSubObject(reqById)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                               " & vbCrLf & "                                 <td style=""width:20%;"">" & vbCrLf & "                                        Department" & vbCrLf & "                                        "))
        departmentText = __BuildControltxtDepartment()
        parser.AddParsedSubObject(departmentText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        departmentId = __BuildControlhidDepartmentId()
        parser.AddParsedSubObject(departmentId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                 <td style=""width:20%;"">" & vbCrLf & "                                        Remarks" & vbCrLf & "                                        "))
        remarkText = __BuildControltxtRemark()
        parser.AddParsedSubObject(remarkText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td colspan=""4"">" & vbCrLf &
            "                            "))
        rpt = __BuildControlRptrequestGenerator()
        parser.AddParsedSubObject(rpt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                      "))
        bottomDiv = __BuildControlDivBottomSave()
        parser.AddParsedSubObject(bottomDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               " & vbCrLf & "                "))
        msgLabel = __BuildControlLBLmsg()
        parser.AddParsedSubObject(msgLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
        panel.ID = "UpdatePanel1"
        If TypeOf panel Is IAttributeAccessor Then DirectCast(panel, IAttributeAccessor).SetAttribute("style", "height:100%;")
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim manager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        manager = __BuildControlScriptManger1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""GridContent"" id=""DivMain"">" & vbCrLf & "        "))
        progress = __BuildControlUpdateProgess1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
        panel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As laundry_yrlyunifromreqgenerator_aspx)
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

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1828365400
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
