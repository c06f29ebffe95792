Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class bloodbank_reorpendingscreening_aspx
        Inherits Global.BloodBank_REorPendingScreening
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared wrappedFileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/BloodBank/REorPendingScreening.aspx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/BloodBank/REorPendingScreening.aspx"
                dependencies(1) = "~/BloodBank/REorPendingScreening.aspx.vb"
                wrappedFileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlTitle() As HtmlTitle
            Dim result As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Blood Bank :: RE / Pending Screening"))
            result = title
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFaviconLink() As HtmlLink
            Dim result As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            link.Href = "../Img/favicon.ico"
            result = link
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlStyleLink() As HtmlLink
            Dim result As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            result = link
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRecordStyleLink() As HtmlLink
            Dim result As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            result = link
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlJQueryUiLink() As HtmlLink
            Dim result As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            result = link
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead() As HtmlHead
            Dim result As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControlTitle()
            Dim faviconLink, styleLink, recordStyleLink, jqueryUiLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            faviconLink = __BuildControlFaviconLink()
            parser.AddParsedSubObject(faviconLink)
            styleLink = __BuildControlStyleLink()
            parser.AddParsedSubObject(styleLink)
            recordStyleLink = __BuildControlRecordStyleLink()
            parser.AddParsedSubObject(recordStyleLink)
            jqueryUiLink = __BuildControlJQueryUiLink()
            parser.AddParsedSubObject(jqueryUiLink)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead))
            result = head
            Return result
        End Function

        Private Sub __RenderHead(writer As HtmlTextWriter, parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(writer)
            parameterContainer.Controls(1).RenderControl(writer)
            parameterContainer.Controls(2).RenderControl(writer)
            parameterContainer.Controls(3).RenderControl(writer)
            parameterContainer.Controls(4).RenderControl(writer)
            Me.WriteUTF8ResourceString(writer, 0, 13319, True)
            writer.Write(HttpUtility.HtmlAttributeEncode(Request("rackCode")))
            Me.WriteUTF8ResourceString(writer, 13319, 21486, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivPatientTitle() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim control As New HtmlGenericControl("div")
            divPatientTitle = control
            CType(control, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            control.ID = "divPatientTitle"
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        RE / Pending Screening" & vbCrLf & "    "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim result As ScriptManager
            Dim control As New ScriptManager()
            ScriptManager1 = control
            control.ID = "ScriptManager1"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCategorySelectItem() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "--Select--"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCategoryRescreeningItem() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "R"
            item.Text = "Re-Screening"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCategoryPendingItem() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "Pending Screening"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlCategoryItems(items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControlCategorySelectItem()
            items.Add(selectItem)
            Dim rescreeningItem As ListItem = __BuildControlCategoryRescreeningItem()
            items.Add(rescreeningItem)
            Dim pendingItem As ListItem = __BuildControlCategoryPendingItem()
            items.Add(pendingItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDRPcategory() As DropDownList
            Dim result As DropDownList
            Dim control As New DropDownList()
            DRPcategory = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "DRPcategory"
            control.CssClass = "Mandatory"
            CType(control, IAttributeAccessor).SetAttribute("Style", "width: 95%;")
            __BuildControlCategoryItems(control.Items)
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRackNo() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtRackNo = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtRackNo"
            control.Name = "txtRackNo"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Rack#")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidRackNo() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidRackNo = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidRackNo"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBagNO() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtBagNO = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtBagNO"
            control.Name = "txtBagNO"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Bag#")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 73%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidBagNo() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidBagNo = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidBagNo"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidGetScreeningHistory() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            hidGetScreeningHistory = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            control.ID = "hidGetScreeningHistory"
            CType(control, IAttributeAccessor).SetAttribute("style", "display: none")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSegmentNo() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtSegmentNo = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtSegmentNo"
            control.Disabled = True
            control.Name = "txtSegmentNo"
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Segment#")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLotNumber() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtLotNumber = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtLotNumber"
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtLotNumber"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Lot#")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            control.Disabled = True
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtExpiryDate() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtExpiryDate = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtExpiryDate"
            control.Disabled = True
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtExpiryDate"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Expiry Date")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHidden1() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            Hidden1 = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "Hidden1"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodGroup() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtBloodGroup = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtBloodGroup"
            control.Disabled = True
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtBloodGroup"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Group")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidBloodGroupCode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidBloodGroupCode = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidBloodGroupCode"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodVolume() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtBloodVolume = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtBloodVolume"
            control.Disabled = True
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtBloodVolume"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Volume")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 73%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidBloodVolume() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidBloodVolume = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidBloodVolume"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodComponent() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtBloodComponent = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtBloodComponent"
            control.Disabled = True
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtBloodComponent"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Component")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidComponentCode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidComponentCode = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidComponentCode"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTypeCode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidTypeCode = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            control.ID = "hidTypeCode"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHemoglobin() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtHemoglobin = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtHemoglobin"
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            control.Name = "txtHemoglobin"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Haemoglobin")
            CType(control, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 10
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkBackFrontTypes() As CheckBoxList
            Dim result As CheckBoxList
            Dim control As New CheckBoxList()
            chkBackFrontTypes = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkBackFrontTypes"
            CType(control, IAttributeAccessor).SetAttribute("Style", "padding-left: 0px;")
            control.RepeatDirection = RepeatDirection.Horizontal
            control.CssClass = "forPanelchks"
            control.RepeatLayout = RepeatLayout.Flow
            control.CellSpacing = 10
            control.RepeatColumns = 10
            control.CellPadding = 5
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPNLBackFrontTypes() As Panel
            Dim result As Panel
            Dim control As New Panel()
            PNLBackFrontTypes = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "PNLBackFrontTypes"
            CType(control, IAttributeAccessor).SetAttribute("Style", "width: 85%; line-height: 20px; padding-left: 0px;")
            control.GroupingText = "Back/ Front Types"
            Dim typesList As CheckBoxList
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            typesList = __BuildControlchkBackFrontTypes()
            parser.AddParsedSubObject(typesList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblNoData() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim control As New HtmlGenericControl("label")
            lblNoData = control
            control.ID = "lblNoData"
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl("Not Available"))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltblTdScreeningHistoryData() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim control As New HtmlTableCell("td")
            tblTdScreeningHistoryData = control
            control.TemplateControl = Me
            control.ColSpan = 2
            control.ID = "tblTdScreeningHistoryData"
            CType(control, IAttributeAccessor).SetAttribute("style", "vertical-align: top; text-align: justify; word-wrap: break-word; word-break: break-all; padding-top: 2px;")
            Dim noDataLabel As HtmlGenericControl
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                " & vbCrLf & "                                                "))
            noDataLabel = __BuildControllblNoData()
            parser.AddParsedSubObject(noDataLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlChkInfections() As CheckBoxList
            Dim result As CheckBoxList
            Dim control As New CheckBoxList()
            ChkInfections = control
            control.ApplyStyleSheetSkin(Me)
            CType(control, IAttributeAccessor).SetAttribute("Style", "vertical-align: middle; padding-left: 0px;")
            control.ID = "ChkInfections"
            control.RepeatDirection = RepeatDirection.Horizontal
            control.CssClass = "forCheckBoxList forPanelchks"
            control.RepeatLayout = RepeatLayout.Flow
            control.CellSpacing = 15
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPNLdiagnosis() As Panel
            Dim result As Panel
            Dim control As New Panel()
            PNLdiagnosis = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "PNLdiagnosis"
            CType(control, IAttributeAccessor).SetAttribute("Style", "width: 85%; line-height: 20px; padding-left: 0px;")
            control.GroupingText = "Findings"
            Dim infectionsList As CheckBoxList
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            infectionsList = __BuildControlChkInfections()
            parser.AddParsedSubObject(infectionsList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkScreeningOkay() As CheckBox
            Dim result As CheckBox
            Dim control As New CheckBox()
            chkScreeningOkay = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkScreeningOkay"
            control.Text = ChrW(160) & "Screening Successfull, Update Stock"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkScreeningNotOkay() As CheckBox
            Dim result As CheckBox
            Dim control As New CheckBox()
            chkScreeningNotOkay = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkScreeningNotOkay"
            control.Text = ChrW(160) & "Screening Failed, Mark Bag As Unuseful"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReason() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtReason = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtReason"
            control.Disabled = True
            control.Name = "txtReason"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "If screening failed, specify reason")
            CType(control, IAttributeAccessor).SetAttribute("style", "width: 57%; margin-top: 6px;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkHold() As CheckBox
            Dim result As CheckBox
            Dim control As New CheckBox()
            chkHold = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkHold"
            control.Text = ChrW(160) & "Screening Hold"
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHoldReason() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtHoldReason = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtHoldReason"
            control.Disabled = True
            control.Name = "txtHoldReason"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Hold reason")
            CType(control, IAttributeAccessor).SetAttribute("style", "width: 57%; margin-top: 6px;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTechnician() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtTechnician = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtTechnician"
            control.Name = "txtTechnician"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Lab Technician")
            CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; margin-left: 4px;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTechnician() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidTechnician = control
            control.TemplateControl = Me
            control.ID = "hidTechnician"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtScreeningDate() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtScreeningDate = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            CType(control, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtScreeningDate', 'ddmmyyyy')")
            CType(control, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(control, IAttributeAccessor).SetAttribute("readonly", "")
            control.ID = "txtScreeningDate"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            control.MaxLength = 10
            CType(control, IAttributeAccessor).SetAttribute("class", "AppSearchText Mandatory")
            CType(control, IAttributeAccessor).SetAttribute("style", "width: 90px")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRemarks() As HtmlInputText
            Dim result As HtmlInputText
            Dim control As New HtmlInputText()
            txtRemarks = control
            control.TemplateControl = Me
            CType(control, IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtRemarks"
            control.Name = "txtRemarks"
            CType(control, IAttributeAccessor).SetAttribute("placeholder", "Remarks")
            CType(control, IAttributeAccessor).SetAttribute("style", "width: 100%;")
            CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
            control.MaxLength = 100
            CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPNLinfo() As Panel
            Dim result As Panel
            Dim control As New Panel()
            PNLinfo = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "PNLinfo"
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <!--- Here Sub Links or Buttons ----->" & vbCrLf & "                                            "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpdateExpiryDate() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            btnUpdateExpiryDate = control
            control.TemplateControl = Me
            control.ID = "btnUpdateExpiryDate"
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            CType(control, IAttributeAccessor).SetAttribute("class", "NewButton")
            control.Value = "Close"
            CType(control, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px; visibility: hidden;")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidEditval() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidEditval = control
            control.TemplateControl = Me
            control.ID = "hidEditval"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTotalBloodUtrilized() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidTotalBloodUtrilized = control
            control.TemplateControl = Me
            control.ID = "hidTotalBloodUtrilized"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidHemoLowerLimit() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidHemoLowerLimit = control
            control.TemplateControl = Me
            control.ID = "hidHemoLowerLimit"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidHemoUpperLimit() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidHemoUpperLimit = control
            control.TemplateControl = Me
            control.ID = "hidHemoUpperLimit"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMW45TO55BV() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidMW45TO55BV = control
            control.TemplateControl = Me
            control.ID = "hidMW45TO55BV"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMWABOVE55BV() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidMWABOVE55BV = control
            control.TemplateControl = Me
            control.ID = "hidMWABOVE55BV"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidFWABOVE45BV() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim control As New HtmlInputHidden()
            hidFWABOVE45BV = control
            control.TemplateControl = Me
            control.ID = "hidFWABOVE45BV"
            CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegistration() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            btnRegistration = control
            control.TemplateControl = Me
            control.ID = "btnRegistration"
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            CType(control, IAttributeAccessor).SetAttribute("accesskey", "S")
            CType(control, IAttributeAccessor).SetAttribute("title", "Click to save")
            control.Value = "Save [Alt+S]"
            CType(control, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(control, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px;")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClear() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            btnRegClear = control
            control.TemplateControl = Me
            control.ID = "btnRegClear"
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            CType(control, IAttributeAccessor).SetAttribute("accesskey", "C")
            CType(control, IAttributeAccessor).SetAttribute("title", "Click to clear values")
            CType(control, IAttributeAccessor).SetAttribute("class", "NewButton")
            control.Value = "Clear [Alt+C]"
            CType(control, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px;")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClose() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            btnRegClose = control
            control.TemplateControl = Me
            control.ID = "btnRegClose"
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            CType(control, IAttributeAccessor).SetAttribute("accesskey", "O")
            CType(control, IAttributeAccessor).SetAttribute("title", "Click to close")
            CType(control, IAttributeAccessor).SetAttribute("class", "NewButton")
            control.Value = "Close [Alt+O]"
            CType(control, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px; margin-right : 10px;")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlUpdatePanelContent(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34805, 1844, True))
            Dim category As DropDownList = __BuildControlDRPcategory()
            parser.AddParsedSubObject(category)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36649, 326, True))
            Dim rackNoText As HtmlInputText = __BuildControltxtRackNo()
            parser.AddParsedSubObject(rackNoText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim rackNoHidden As HtmlInputHidden = __BuildControlhidRackNo()
            parser.AddParsedSubObject(rackNoHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36975, 325, True))
            Dim bagNoText As HtmlInputText = __BuildControltxtBagNO()
            parser.AddParsedSubObject(bagNoText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim bagNoHidden As HtmlInputHidden = __BuildControlhidBagNo()
            parser.AddParsedSubObject(bagNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim historyButton As HtmlInputButton = __BuildControlhidGetScreeningHistory()
            parser.AddParsedSubObject(historyButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37300, 329, True))
            Dim segmentNoText As HtmlInputText = __BuildControltxtSegmentNo()
            parser.AddParsedSubObject(segmentNoText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37629, 325, True))
            Dim lotNumberText As HtmlInputText = __BuildControltxtLotNumber()
            parser.AddParsedSubObject(lotNumberText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37954, 605, True))
            Dim expiryDateText As HtmlInputText = __BuildControltxtExpiryDate()
            parser.AddParsedSubObject(expiryDateText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim hidden1Field As HtmlInputHidden = __BuildControlHidden1()
            parser.AddParsedSubObject(hidden1Field)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38559, 335, True))
            Dim bloodGroupText As HtmlInputText = __BuildControltxtBloodGroup()
            parser.AddParsedSubObject(bloodGroupText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim bloodGroupCodeHidden As HtmlInputHidden = __BuildControlhidBloodGroupCode()
            parser.AddParsedSubObject(bloodGroupCodeHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38894, 342, True))
            Dim bloodVolumeText As HtmlInputText = __BuildControltxtBloodVolume()
            parser.AddParsedSubObject(bloodVolumeText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           " & vbCrLf & "                                                    "))
            Dim bloodVolumeHidden As HtmlInputHidden = __BuildControlhidBloodVolume()
            parser.AddParsedSubObject(bloodVolumeHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39236, 330, True))
            Dim bloodComponentText As HtmlInputText = __BuildControltxtBloodComponent()
            parser.AddParsedSubObject(bloodComponentText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim componentCodeHidden As HtmlInputHidden = __BuildControlhidComponentCode()
            parser.AddParsedSubObject(componentCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim typeCodeHidden As HtmlInputHidden = __BuildControlhidTypeCode()
            parser.AddParsedSubObject(typeCodeHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39566, 332, True))
            Dim hemoglobinText As HtmlInputText = __BuildControltxtHemoglobin()
            parser.AddParsedSubObject(hemoglobinText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39898, 799, True))
            Dim backFrontTypesPanel As Panel = __BuildControlPNLBackFrontTypes()
            parser.AddParsedSubObject(backFrontTypesPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40697, 888, True))
            Dim historyCell As HtmlTableCell = __BuildControltblTdScreeningHistoryData()
            parser.AddParsedSubObject(historyCell)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41585, 598, True))
            Dim diagnosisPanel As Panel = __BuildControlPNLdiagnosis()
            parser.AddParsedSubObject(diagnosisPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42183, 415, True))
            Dim screeningOkayCheck As CheckBox = __BuildControlchkScreeningOkay()
            parser.AddParsedSubObject(screeningOkayCheck)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42598, 415, True))
            Dim screeningNotOkayCheck As CheckBox = __BuildControlchkScreeningNotOkay()
            parser.AddParsedSubObject(screeningNotOkayCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <br />" & vbCrLf & "                                            "))
            Dim reasonText As HtmlInputText = __BuildControltxtReason()
            parser.AddParsedSubObject(reasonText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43013, 304, True))
            Dim holdCheck As CheckBox = __BuildControlchkHold()
            parser.AddParsedSubObject(holdCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <br />" & vbCrLf & "                                            "))
            Dim holdReasonText As HtmlInputText = __BuildControltxtHoldReason()
            parser.AddParsedSubObject(holdReasonText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43317, 903, True))
            Dim technicianText As HtmlInputText = __BuildControltxtTechnician()
            parser.AddParsedSubObject(technicianText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim technicianHidden As HtmlInputHidden = __BuildControlhidTechnician()
            parser.AddParsedSubObject(technicianHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44220, 405, True))
            Dim screeningDateText As HtmlInputText = __BuildControltxtScreeningDate()
            parser.AddParsedSubObject(screeningDateText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44625, 597, True))
            Dim remarksText As HtmlInputText = __BuildControltxtRemarks()
            parser.AddParsedSubObject(remarksText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45222, 717, True))
            Dim infoPanel As Panel = __BuildControlPNLinfo()
            parser.AddParsedSubObject(infoPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45939, 489, True))
            Dim updateExpiryDateButton As HtmlInputButton = __BuildControlbtnUpdateExpiryDate()
            parser.AddParsedSubObject(updateExpiryDateButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim editValHidden As HtmlInputHidden = __BuildControlhidEditval()
            parser.AddParsedSubObject(editValHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim totalBloodUtilizedHidden As HtmlInputHidden = __BuildControlhidTotalBloodUtrilized()
            parser.AddParsedSubObject(totalBloodUtilizedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim hemoLowerLimitHidden As HtmlInputHidden = __BuildControlhidHemoLowerLimit()
            parser.AddParsedSubObject(hemoLowerLimitHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim hemoUpperLimitHidden As HtmlInputHidden = __BuildControlhidHemoUpperLimit()
            parser.AddParsedSubObject(hemoUpperLimitHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim mw45To55Hidden As HtmlInputHidden = __BuildControlhidMW45TO55BV()
            parser.AddParsedSubObject(mw45To55Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim mwAbove55Hidden As HtmlInputHidden = __BuildControlhidMWABOVE55BV()
            parser.AddParsedSubObject(mwAbove55Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim fwAbove45Hidden As HtmlInputHidden = __BuildControlhidFWABOVE45BV()
            parser.AddParsedSubObject(fwAbove45Hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  " & vbCrLf & "                                    "))
            Dim registrationButton As HtmlInputButton = __BuildControlbtnRegistration()
            parser.AddParsedSubObject(registrationButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim clearButton As HtmlInputButton = __BuildControlbtnRegClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim closeButton As HtmlInputButton = __BuildControlbtnRegClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                            </div>" & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUPDpanel() As UpdatePanel
            Dim result As UpdatePanel
            Dim control As New UpdatePanel()
            UPDpanel = control
            control.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUpdatePanelContent))
            control.ID = "UPDpanel"
            If TypeOf control Is IAttributeAccessor Then CType(control, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 100%; box-sizing:border-box;")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseImgUpload() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim control As New HtmlInputButton()
            btnCloseImgUpload = control
            CType(control, IAttributeAccessor).SetAttribute("type", "button")
            CType(control, IAttributeAccessor).SetAttribute("class", "NewButton")
            control.ID = "btnCloseImgUpload"
            control.Value = "Back"
            CType(control, IAttributeAccessor).SetAttribute("style", "display: none; right: 3%; position: absolute; margin-top: 6px")
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim result As HtmlForm
            Dim control As New HtmlForm()
            form1 = control
            control.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim updatePanel As UpdatePanel
            Dim closeImgUploadButton As HtmlInputButton
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        "))
            scriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46428, 344, True))
            updatePanel = __BuildControlUPDpanel()
            parser.AddParsedSubObject(updatePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        "))
            closeImgUploadButton = __BuildControlbtnCloseImgUpload()
            parser.AddParsedSubObject(closeImgUploadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <iframe id=""divPhotoCapture"" style=""padding: 0px 0px 0px 0px; display: none;""></iframe>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            result = control
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(container As bloodbank_reorpendingscreening_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim patientTitle As HtmlGenericControl
            Dim form As HtmlForm
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControlHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46772, 458, True))
            patientTitle = __BuildControldivPatientTitle()
            parser.AddParsedSubObject(patientTitle)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(wrappedFileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2001224337
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
