Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class sm_leadsearch_aspx
        Inherits Global.LeadSearch
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/SM/LeadSearch.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/SM/LeadSearch.aspx"
                dependencies(1) = "~/SM/LeadSearch.aspx.vb"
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
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManger1 = ctrl
            ctrl.ID = "ScriptManger1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: -30px;"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            UpdateProgess1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            ctrl.ID = "UpdateProgess1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidHeight = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidHeight"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "Select"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "P"
            item.Text = "Self"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "O"
            item.Text = "Others"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control5()
            __ctrl.Add(selectItem)
            Dim selfItem As ListItem = __BuildControl__control6()
            __ctrl.Add(selfItem)
            Dim othersItem As ListItem = __BuildControl__control7()
            __ctrl.Add(othersItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcmbEnqFr() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            cmbEnqFr = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("name", "cmbEnqFr")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("size", "1")
            ctrl.ID = "cmbEnqFr"
            ctrl.CssClass = "NewText Mandatoryinpage"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 5px;")
            ctrl.AutoPostBack = True
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtPatientID = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "input_single ")
            ctrl.Name = "txtPatientID"
            ctrl.ID = "txtPatientID"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autofocusvalue", "")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtPatientName = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
            ctrl.Name = "txtPatientName"
            ctrl.ID = "txtPatientName"
            ctrl.Value = ""
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "3 characters are needed")
            ctrl.MaxLength = 100
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLeaddate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtLeaddate = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
            ctrl.Name = "txtLeaddate"
            ctrl.ID = "txtLeaddate"
            ctrl.Value = ""
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Lead Date")
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnpage() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnpage = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnpage"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPatientSearch() As Button
            Dim ctrl As Button = New Button()
            btnPatientSearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPatientSearch"
            ctrl.CssClass = "NewButton"
            ctrl.AccessKey = "R"
            ctrl.Text = "Search[Alt+R]"
            ctrl.ToolTip = "Search Lead"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 30px; min-width: 100px;")
            ctrl.UseSubmitBehavior = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnClear = ctrl
            ctrl.ID = "btnClear"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Clear")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; min-width: 100px; margin-left: 1%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    Clear [Alt+C]"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPatientSearch() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            PatientSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PatientSearch"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "InnTable")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing: border-box;height: 60px;")
            Dim enquiryFrom As DropDownList
            Dim patientId, patientName, leadDate As HtmlInputText
            Dim pageHidden As HtmlInputHidden
            Dim searchButton As Button
            Dim clearButton As HtmlButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 424, True))
            enquiryFrom = __BuildControlcmbEnqFr()
            parser.AddParsedSubObject(enquiryFrom)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(424, 256, True))
            patientId = __BuildControltxtPatientID()
            parser.AddParsedSubObject(patientId)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(680, 294, True))
            patientName = __BuildControltxtPatientName()
            parser.AddParsedSubObject(patientName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(974, 274, True))
            leadDate = __BuildControltxtLeaddate()
            parser.AddParsedSubObject(leadDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <div class=""input_div"" style=""margin-top: 14px; width: 24%"">" & vbCrLf & "                                <p>" & vbCrLf & "                                </p>" & vbCrLf & "                                "))
            pageHidden = __BuildControlhdnpage()
            parser.AddParsedSubObject(pageHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            searchButton = __BuildControlbtnPatientSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            clearButton = __BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1248, 633, True))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(22.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(22.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control15
            Return ctrl
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As IDataItemContainer
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim serialLiteral As DataBoundLiteralControl = __BuildControl__control15()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(serialLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
            field.HeaderText = "Sl#"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "LDD_DATE"
            field.HeaderText = "Lead Date"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "ldc_no"
            field.HeaderText = "Lead#"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "LeadFor"
            field.HeaderText = "Lead For"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "PTNO"
            field.HeaderText = "Patient ID"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "REFPTNO"
            field.HeaderText = "Reffered Patient ID"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnldcslno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As IDataItemContainer
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Value = System.Convert.ToString(Me.Eval("LDC_SLNO"), CultureInfo.CurrentCulture)
            DirectCast(target, IAttributeAccessor).SetAttribute("data-ldcslno", System.Convert.ToString(Container.DataItem("LDC_SLNO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                       <input id=""LDC_SLNO"" type=""hidden"" data-ldcslno='")
            ctrl.SetStaticString(1, "' class=""noclass"" />" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control24
            Return ctrl
        End Function

        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As IDataItemContainer
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("LDC_SLNO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LDC_PTNAME"
            ctrl.CssClass = "spnPatientName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            DirectCast(target, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Me.Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Me.Eval("LDC_PTNAME"), CultureInfo.CurrentCulture))
            target.Text = System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Me.Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Me.Eval("LDC_PTNAME"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim slnoHidden As HtmlInputHidden
            Dim slnoLiteral As DataBoundLiteralControl
            Dim nameLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            slnoHidden = __BuildControl__control23()
            parser.AddParsedSubObject(slnoHidden)
            slnoLiteral = __BuildControl__control24()
            parser.AddParsedSubObject(slnoLiteral)
            nameLabel = __BuildControl__control25()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control22), Nothing)
            field.HeaderText = "Patient Name"
            __BuildControl__control26(field.HeaderStyle)
            __BuildControl__control27(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "LDC_TITLE"
            field.HeaderText = "LeadTitle"
            field.ItemStyle.CssClass = "Title"
            field.HeaderStyle.CssClass = "Title"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "LDC_DESC"
            field.HeaderText = "Description"
            field.ItemStyle.CssClass = "Description"
            field.HeaderStyle.CssClass = "Description"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Right
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "USERNAME"
            field.HeaderText = "User"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.CssClass = "UserName"
            field.HeaderStyle.CssClass = "UserName"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = __BuildControl__control13()
            __ctrl.Add(serialField)
            Dim leadDateField As BoundField = __BuildControl__control16()
            __ctrl.Add(leadDateField)
            Dim leadNoField As BoundField = __BuildControl__control17()
            __ctrl.Add(leadNoField)
            Dim leadForField As BoundField = __BuildControl__control18()
            __ctrl.Add(leadForField)
            Dim patientIdField As BoundField = __BuildControl__control19()
            __ctrl.Add(patientIdField)
            Dim referredField As BoundField = __BuildControl__control20()
            __ctrl.Add(referredField)
            Dim patientNameField As TemplateField = __BuildControl__control21()
            __ctrl.Add(patientNameField)
            Dim titleField As BoundField = __BuildControl__control28()
            __ctrl.Add(titleField)
            Dim descriptionField As BoundField = __BuildControl__control29()
            __ctrl.Add(descriptionField)
            Dim userField As BoundField = __BuildControl__control30()
            __ctrl.Add(userField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdPatients() As GridView
            Dim ctrl As GridView = New GridView()
            grdPatients = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdPatients"
            ctrl.CssClass = "CommonTable dataTable grdPatient"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellSpacing = 0
            ctrl.CellPadding = 0
            ctrl.AllowPaging = True
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.GridLines = GridLines.None
            ctrl.ShowHeaderWhenEmpty = True
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControl__control8(ctrl.RowStyle)
            __BuildControl__control9(ctrl.AlternatingRowStyle)
            __BuildControl__control10(ctrl.PagerSettings)
            __BuildControl__control11(ctrl.PagerStyle)
            __BuildControl__control12(ctrl.Columns)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSearchListDiv() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            SearchListDiv = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SearchListDiv"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 22px; height: calc(100vh - 125px); overflow: auto; box-sizing: border-box; width: 100%; padding: 0px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
            Dim grid As GridView
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            grid = __BuildControlgrdPatients()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim searchDiv, listDiv As HtmlGenericControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            searchDiv = __BuildControlPatientSearch()
            parser.AddParsedSubObject(searchDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <!--End of Search Div-->" & vbCrLf & "                    "))
            listDiv = __BuildControlSearchListDiv()
            parser.AddParsedSubObject(listDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    <div style=""display: none;"">" & vbCrLf & "                        <div id=""divTransHistory"">" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "btnPatientSearch"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim searchTrigger As AsyncPostBackTrigger = __BuildControl__control32()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = __BuildControl__control33()
            __ctrl.Add(clearTrigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
            ctrl.ID = "UpdatePanel1"
            ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            __BuildControl__control31(ctrl.Triggers)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfrmPatientSearch() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            frmPatientSearch = ctrl
            ctrl.ID = "frmPatientSearch"
            Dim scriptManager As ScriptManager
            Dim progress As UpdateProgress
            Dim heightHidden As HtmlInputHidden
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            scriptManager = __BuildControlScriptManger1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            progress = __BuildControlUpdateProgess1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""SummaryDiv"" style=""width: 100%; margin-top: 0px; height: 530px; padding: 3px; overflow: hidden; box-sizing: border-box;"">" & vbCrLf & "            "))
            heightHidden = __BuildControlhidHeight()
            parser.AddParsedSubObject(heightHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1881, 346, True))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As sm_leadsearch_aspx)
            Me.InitializeCulture()
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2227, 11528, True))
            form = __BuildControlfrmPatientSearch()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1516334459
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
