Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class frontdesk_doctorslist_aspx
        Inherits Global.FrontDesk_DoctorsList

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/FrontDesk/DoctorsList.aspx"
            If Not frontdesk_doctorslist_aspx.__initialized Then
                frontdesk_doctorslist_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/FrontDesk/DoctorsList.aspx"
                dependencies(1) = "~/FrontDesk/DoctorsList.aspx.vb"
                frontdesk_doctorslist_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                frontdesk_doctorslist_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManger1 = ctrl
            ctrl.ID = "ScriptManger1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top:-30px;"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.UpdateProgress1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "UpdateProgress1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidHeight = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidHeight"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDocName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtDocName = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Doctor Name")
            ctrl.Name = "txtDocName"
            ctrl.ID = "txtDocName"
            ctrl.Value = ""
            ctrl.MaxLength = 40
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlcmbDepartment() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.cmbDepartment = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cmbDepartment"
            ctrl.CssClass = "input_single2 W93"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlcmbSpeciality() As HtmlSelect
            Dim ctrl As HtmlSelect = New HtmlSelect()
            Me.cmbSpeciality = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2 W93")
            ctrl.Name = "cmbSpeciality"
            ctrl.ID = "cmbSpeciality"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnDoctorSearch() As Button
            Dim ctrl As Button = New Button()
            Me.btnDoctorSearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDoctorSearch"
            ctrl.AccessKey = "R"
            ctrl.CssClass = "NewButton"
            ctrl.Text = "Search[Alt+R]"
            ctrl.ToolTip = "Search Doctor"
            ctrl.UseSubmitBehavior = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px;" & vbCrLf & "                                    height: 30px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnClear() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnClear = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;" & vbCrLf & "                                    height: 30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click for Clear")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
            ctrl.Value = "Clear[Alt+C]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlPatientSearch() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.PatientSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PatientSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box;" & vbCrLf & "                    height: 70px; padding: 8px; margin-top: -6px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivLeftSelection"" class=""LGBorder"" style=""width: 100%; background-color: #f2f2f2;" & vbCrLf & "                        height: 100%; color: #000;"">" & vbCrLf & "                        "))
            Dim hidden As HtmlInputHidden = Me.__BuildControlhidHeight()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""input_div marginp"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Doctor Name</p>" & vbCrLf & "                            "))
            Dim docName As HtmlInputText = Me.__BuildControltxtDocName()
            parser.AddParsedSubObject(docName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Department</p>" & vbCrLf & "                            " & vbCrLf & "                            "))
            Dim department As DropDownList = Me.__BuildControlcmbDepartment()
            parser.AddParsedSubObject(department)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Speciality</p>" & vbCrLf & "                            "))
            Dim speciality As HtmlSelect = Me.__BuildControlcmbSpeciality()
            parser.AddParsedSubObject(speciality)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <div class="""">" & vbCrLf & "                                <p>" & vbCrLf & "                                    &nbsp</p>" & vbCrLf & "                                "))
            Dim searchButton As Button = Me.__BuildControlbtnDoctorSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim clearButton As HtmlInputButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 306, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(25, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control5(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
            Return ctrl
        End Function

        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control10()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
            field.HeaderText = "Sl#"
            field.HeaderStyle.Width = New Unit(5, UnitType.Percentage)
            field.ItemStyle.Width = New Unit(5, UnitType.Percentage)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LastVisitedDoctor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Text = System.Convert.ToString("Dr. " & Me.Eval("DocName"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim doctorLabel As Label = Me.__BuildControl__control13()
            parser.AddParsedSubObject(doctorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)
            field.HeaderText = "Doctor"
            Me.__BuildControl__control14(field.HeaderStyle)
            Me.__BuildControl__control15(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocQualification"
            field.HeaderText = "Qualification"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocPhone"
            field.HeaderText = "Phone"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocMobile"
            field.HeaderText = "Mobile"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DPC_DESC"
            field.HeaderText = "Department"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocSpeciality"
            field.HeaderText = "Speciality"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocRegNo"
            field.HeaderText = "Registration Number"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = Me.__BuildControl__control8()
            __ctrl.Add(serialField)
            Dim doctorField As TemplateField = Me.__BuildControl__control11()
            __ctrl.Add(doctorField)
            Dim qualificationField As BoundField = Me.__BuildControl__control16()
            __ctrl.Add(qualificationField)
            Dim phoneField As BoundField = Me.__BuildControl__control17()
            __ctrl.Add(phoneField)
            Dim mobileField As BoundField = Me.__BuildControl__control18()
            __ctrl.Add(mobileField)
            Dim departmentField As BoundField = Me.__BuildControl__control19()
            __ctrl.Add(departmentField)
            Dim specialityField As BoundField = Me.__BuildControl__control20()
            __ctrl.Add(specialityField)
            Dim registrationField As BoundField = Me.__BuildControl__control21()
            __ctrl.Add(registrationField)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlgrdDoctorsSearch() As GridView
            Dim ctrl As GridView = New GridView()
            Me.grdDoctorsSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdDoctorsSearch"
            ctrl.CssClass = "CommonTable dataTable grdPatient"
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellSpacing = 0
            ctrl.CellPadding = 4
            ctrl.AllowPaging = True
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.GridLines = GridLines.None
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Me.__BuildControl__control4(ctrl.RowStyle)
            Me.__BuildControl__control5(ctrl.PagerSettings)
            Me.__BuildControl__control6(ctrl.PagerStyle)
            Me.__BuildControl__control7(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim searchPanel As HtmlGenericControl = Me.__BuildControlPatientSearch()
            parser.AddParsedSubObject(searchPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(306, 323, True))
            Dim grid As GridView = Me.__BuildControlgrdDoctorsSearch()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "btnDoctorSearch"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control22(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim searchTrigger As AsyncPostBackTrigger = Me.__BuildControl__control23()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = Me.__BuildControl__control24()
            __ctrl.Add(clearTrigger)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            ctrl.ID = "UpdatePanel1"
            Me.__BuildControl__control22(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnExportExcel() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnExportExcel = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnExportExcel"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Export to Excel"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Download as Excel")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnExit() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnExit = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnExit"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear Search Data")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnDiv() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("ul")
            Me.btnDiv = ctrl
            ctrl.ID = "btnDiv"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-top: 0px; text-align: right;" & vbCrLf & "                padding: 8px; background-color: #e4e4e4;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    "))
            Dim exportButton As HtmlInputButton = Me.__BuildControlbtnExportExcel()
            parser.AddParsedSubObject(exportButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
            Dim exitButton As HtmlInputButton = Me.__BuildControlbtnExit()
            parser.AddParsedSubObject(exitButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivdemmy() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divdemmy = ctrl
            ctrl.ID = "divdemmy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 20px; position: fixed; bottom: 23px;" & vbCrLf & "            text-align: center; width: 100%; display: none;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim buttonList As HtmlGenericControl = Me.__BuildControlbtnDiv()
            parser.AddParsedSubObject(buttonList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control28(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control33() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control33
            Return ctrl
        End Function

        Public Sub __DataBind__control33(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control32(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control33()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32), Nothing)
            field.HeaderText = "Sl#"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control36() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LastVisitedDoctor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36
            Return ctrl
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Text = System.Convert.ToString("Dr. " & Me.Eval("DocName"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control35(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim doctorLabel As Label = Me.__BuildControl__control36()
            parser.AddParsedSubObject(doctorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control34() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control35), Nothing)
            field.HeaderText = "Doctor"
            Me.__BuildControl__control37(field.HeaderStyle)
            Me.__BuildControl__control38(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control39() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocQualification"
            field.HeaderText = "Qualification"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control40() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocPhone"
            field.HeaderText = "Phone"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control41() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocMobile"
            field.HeaderText = "Mobile"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control42() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DPC_DESC"
            field.HeaderText = "Department"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control43() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocSpeciality"
            field.HeaderText = "Speciality"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control44() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "DocRegNo"
            field.HeaderText = "Registration Number"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control30(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = Me.__BuildControl__control31()
            __ctrl.Add(serialField)
            Dim doctorField As TemplateField = Me.__BuildControl__control34()
            __ctrl.Add(doctorField)
            Dim qualificationField As BoundField = Me.__BuildControl__control39()
            __ctrl.Add(qualificationField)
            Dim phoneField As BoundField = Me.__BuildControl__control40()
            __ctrl.Add(phoneField)
            Dim mobileField As BoundField = Me.__BuildControl__control41()
            __ctrl.Add(mobileField)
            Dim departmentField As BoundField = Me.__BuildControl__control42()
            __ctrl.Add(departmentField)
            Dim specialityField As BoundField = Me.__BuildControl__control43()
            __ctrl.Add(specialityField)
            Dim registrationField As BoundField = Me.__BuildControl__control44()
            __ctrl.Add(registrationField)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlgrdDocSearchDummy() As GridView
            Dim ctrl As GridView = New GridView()
            Me.grdDocSearchDummy = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdDocSearchDummy"
            ctrl.CssClass = "CommonTable dataTable"
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellSpacing = 0
            ctrl.CellPadding = 4
            ctrl.AllowPaging = True
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.GridLines = GridLines.None
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.Visible = False
            Me.__BuildControl__control25(ctrl.RowStyle)
            Me.__BuildControl__control26(ctrl.AlternatingRowStyle)
            Me.__BuildControl__control27(ctrl.HeaderStyle)
            Me.__BuildControl__control28(ctrl.PagerSettings)
            Me.__BuildControl__control29(ctrl.PagerStyle)
            Me.__BuildControl__control30(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlfrmDoctorSearch() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.frmDoctorSearch = ctrl
            ctrl.ID = "frmDoctorSearch"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManager As ScriptManager = Me.__BuildControlScriptManger1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(629, 673, True))
            Dim progress As UpdateProgress = Me.__BuildControlUpdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim panel As UpdatePanel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim footer As HtmlGenericControl = Me.__BuildControldivdemmy()
            parser.AddParsedSubObject(footer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim dummyGrid As GridView = Me.__BuildControlgrdDocSearchDummy()
            parser.AddParsedSubObject(dummyGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As frontdesk_doctorslist_aspx)
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Dim form As HtmlForm = Me.__BuildControlfrmDoctorSearch()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(form)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 1302, 1754, True)
            __w.Write(System.Web.HttpUtility.HtmlEncode(Me.Request("Popup")))
            Me.WriteUTF8ResourceString(__w, 3056, 1786, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(frontdesk_doctorslist_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(frontdesk_doctorslist_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -212348560
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
