Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class frontdesk_opvisitsearch_aspx
    Inherits FrontDesk_Default

    ''' <summary>
    ''' Shared by every instance of this page in the application domain; the first constructor call
    ''' fills them and later instances reuse the same values.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds whatever ReadStringResource returns for this page. FrameworkInitialize hands it to
    ''' SetStringResourcePointer on every request. Every CreateResourceBasedLiteralControl call then
    ''' reads its markup as an offset and a length into this one resource, so all of those offsets
    ''' depend on it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the two dependency paths built in the constructor.
    ''' FrameworkInitialize passes it to AddWrappedFileDependencies each time a page instance
    ''' initialises, so the list is built once but registered for every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's app-relative path and, only for the first instance, loads the shared string
    ''' resource and the list of files this page depends on.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' This assignment sits outside the once-only block, so it runs on every construction and
        ' each instance carries the path. It names the same markup file as the first entry of the
        ' dependency list below, so the two strings have to move together if the page is
        ' relocated.
        Me.AppRelativeVirtualPath = "~/FrontDesk/OPVisitSearch.aspx"
        ' The block runs while the flag is still False, so the resource and dependency list are
        ' read once rather than on every request.
        If Not __initialized Then
            ' The resource is read before the flag flips. By the time this first instance reaches
            ' FrameworkInitialize, the shared value it passes to SetStringResourcePointer has
            ' already been filled.
            __stringResource = Me.ReadStringResource()
            ' The (1) is the upper bound, not the count, so the array holds two slots, 0 and 1,
            ' one for each path below.
            Dim dependencies(1) As String
            dependencies(0) = "~/FrontDesk/OPVisitSearch.aspx"
            dependencies(1) = "~/FrontDesk/OPVisitSearch.aspx.vb"
            ' A change to either file marks the page as out of date, so both the markup and the
            ' code-behind must stay listed here.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is set only after both shared values are assigned. On the first
            ' construction the two results and the flag change together, and later constructions
            ' leave all three alone.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' With automatic events off, handlers such as Page_Load are not wired up by name. Code-behind
    ''' has to attach them with Handles on the WithEvents fields or with AddHandler, or they never
    ''' run.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The ID keeps its spelling, "ScriptManger1", because it must match the field of the same
    ''' name. Anything that looks the control up by ID uses this exact string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        ' Each control builder in this class has the same shape. It creates the control and stores
        ' it in the inherited field of the same name, so code-behind can use it directly. It then
        ' sets the ID and other properties and returns the control for the caller to add to its
        ' parent.
        Dim ctrl As ScriptManager = New ScriptManager()
        MyBase.ScriptManger1 = ctrl
        ctrl.ID = "ScriptManger1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        ' The control passed in is the container that the UpdateProgress creates for its template.
        ' Adding a parsed sub-object through IParserAccessor puts the literal into that
        ' container's Controls collection.
        Dim parser As IParserAccessor = __ctrl
        ' This text is the only content of the progress template. It is shown while an async
        ' postback is in flight.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        MyBase.UpdateProgess1 = ctrl
        ' The template is built lazily through the delegate, so the "Processing" markup exists
        ' only when the progress control instantiates it.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        ctrl.ID = "UpdateProgess1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        ' The hidden input becomes the first child of the filter panel, ahead of every visible
        ' field. No Value is assigned here, so it posts an empty string until something sets its
        ' value.
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        MyBase.hidHeight = ctrl
        ' The type attribute is set explicitly so the rendered input carries type="hidden" exactly
        ' as written in the markup.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidHeight"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtPatientID = ctrl
        ' Type, class and similar plain attributes go through IAttributeAccessor. They land in the
        ' control's attribute collection and render unchanged on the input tag.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        ' pasteable is not a standard HTML attribute, and ASP.NET gives it no meaning. It renders
        ' with an empty value, so only page script or CSS selectors that look for it can act on
        ' it. Patient ID, Patient Name, Mobile and Phone carry it; the two date boxes do not.
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        ' On HTML input controls the Name setter does nothing. The rendered name attribute comes
        ' from UniqueID, so the posted field name follows the ID set on the next line rather than
        ' this assignment.
        ctrl.Name = "txtPatientID"
        ctrl.ID = "txtPatientID"
        ' The empty value is only the first-render default. On postback, the posted value replaces
        ' it.
        ctrl.Value = ""
        ' The browser shows the placeholder only while the box is empty, and the placeholder is
        ' never posted. Server code reading Value therefore sees an empty string, not this text.
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientName() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtPatientName = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        ctrl.Name = "txtPatientName"
        ctrl.ID = "txtPatientName"
        ctrl.Value = ""
        ' This hint is the only mention of a three-character minimum in this file. Nothing here
        ' checks the length of the posted name, so a shorter name still reaches the server
        ' unchanged unless something else checks it.
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "3 characters are needed")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFrmVisit() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtFrmVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Mandatory is just a second CSS class on the element. Nothing in this file checks that a
        ' date was entered, so the marker has an effect only where styles or script select on it.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single Mandatory")
        ctrl.Name = "txtFrmVisit"
        ctrl.ID = "txtFrmVisit"
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "From Visit Date")
        ' The 10-character limit is enforced only by the browser through the maxlength attribute.
        ' Server code reading Value gets whatever was actually posted.
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMobile() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtMobile = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        ctrl.Name = "txtMobile"
        ctrl.ID = "txtMobile"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Mobile Number")
        ctrl.Value = ""
        ' numOnly runs on keypress, so it filters typed keys only. Text that arrives without a
        ' keypress still reaches the server unchanged.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbSalutation() As HtmlSelect
        ' No options are added to this select here. It renders empty unless code-behind fills its
        ' Items before rendering, and the chosen value then posts under the select's UniqueID.
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbSalutation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2 W93")
        ctrl.ID = "cmbSalutation"
        ' As with the text inputs, the Name setter on HtmlSelect has no effect, and the posted
        ' name comes from UniqueID. The ID set just above is therefore what decides the form field
        ' name.
        ctrl.Name = "cmbSalutation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Select Salutation")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbPatientType() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbPatientType = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2 W93")
        ctrl.ID = "cmbPatientType"
        ctrl.Name = "cmbPatientType"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Select Patient Type")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToVisit() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtToVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single Mandatory")
        ctrl.Name = "txtToVisit"
        ctrl.ID = "txtToVisit"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "To Visit Date")
        ctrl.Value = ""
        ' This cap is the same browser-only 10-character limit as on the From date.
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhone() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MyBase.txtPhone = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        ctrl.Name = "txtPhone"
        ctrl.ID = "txtPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Phone Number")
        ctrl.Value = ""
        ' The phone box uses the same keypress handler as the mobile box, so any change to numOnly
        ' affects both fields the same way.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbSpeciality() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbSpeciality = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2 W93")
        ctrl.ID = "cmbSpeciality"
        ctrl.Name = "cmbSpeciality"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Select Speciality")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbOccupation() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbOccupation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2  W93")
        ctrl.Name = "cmbOccupation"
        ctrl.ID = "cmbOccupation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Occupation")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbOrganization() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbOrganization = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2  W93")
        ctrl.Name = "cmbOrganization"
        ctrl.ID = "cmbOrganization"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organization")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbDoctor() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbDoctor = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2  W93")
        ctrl.Name = "cmbDoctor"
        ctrl.ID = "cmbDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Select Doctor")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbRefHospital() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbRefHospital = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2  W93")
        ctrl.Name = "cmbRefHospital"
        ctrl.ID = "cmbRefHospital"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Ref.Hospital")
        Return ctrl
    End Function

    ''' <summary>
    ''' The field and the ID both use the spelling cmbRefDcotor, and the posted name follows that
    ''' ID. Code that reads this list by ID or by form key has to use the same spelling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbRefDcotor() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        MyBase.cmbRefDcotor = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2  W93")
        ctrl.Name = "cmbRefDcotor"
        ctrl.ID = "cmbRefDcotor"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Ref.Doctor")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkNewVisit() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkNewVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' Both visit-type boxes start checked. An unchecked box posts nothing, so after a postback
        ' its Checked becomes False.
        ctrl.Checked = True
        ctrl.Name = "chkNewVisit"
        ctrl.ID = "chkNewVisit"
        ' "N" is what the browser posts for this box when it is checked. The server-side state is
        ' still read through Checked.
        ctrl.Value = "N"
        ' Browsers give placeholder no visible effect on a checkbox. The title attribute on the
        ' next line is what appears as hover text.
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "New Visit")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "New Visit")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkReVisit() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkReVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Checked = True
        ctrl.Name = "chkReVisit"
        ctrl.ID = "chkReVisit"
        ' "R" is the posted value for the revisit box, parallel to "N" on the new-visit box.
        ctrl.Value = "R"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Revisit")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Revisit")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPatientSearch() As Button
        Dim ctrl As Button = New Button()
        MyBase.btnPatientSearch = ctrl
        ' The skin is applied before the properties below are set, so the explicit CssClass, Text
        ' and style set afterwards override anything the skin supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ' This ID is also the ControlID of the first async trigger on UpdatePanel1. That link is
        ' what turns this button's Click into an async postback.
        ctrl.ID = "btnPatientSearch"
        ctrl.CssClass = "NewButton"
        ' A Button with submit behaviour renders as an input element, so Text becomes the input's
        ' value attribute and is the caption the user sees.
        ctrl.Text = "Search[Alt+R]"
        ' This renders as a submit input, so pressing Enter in the form's text boxes submits
        ' through this button.
        ctrl.UseSubmitBehavior = True
        ' Width and height are 100 by 30 pixels, the same size the Clear button sets through its
        ' own style attribute, so the two buttons match on screen.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
        ' AccessKey "R" is what makes the "[Alt+R]" in the caption true. Changing one without the
        ' other leaves the label wrong.
        ctrl.AccessKey = "R"
        ' ToolTip renders as the title attribute on the input, giving the hover text.
        ctrl.ToolTip = "Click for Search"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        MyBase.btnClear = ctrl
        ' Type button keeps Clear from submitting the form through the browser's default action.
        ' It is still listed as an async trigger on its ServerClick event, so any server round
        ' trip it causes goes through UpdatePanel1.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnClear"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' The style string keeps the line break and indentation from the markup. Browsers treat
        ' that whitespace inside a style value as insignificant, so it does not change the layout.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;" & vbCrLf & "                                height: 30px; left: 30px; float: right; margin-right: 35px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click for Clear")
        ' The access key is set as a raw attribute because HtmlInputButton has no AccessKey
        ' property. It has to match the "[Alt+C]" in the Value.
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        ctrl.Value = "Clear[Alt+C]"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientSearch() As HtmlGenericControl
        ' Builds the filter panel. Children are added in render order, so the sequence of
        ' AddParsedSubObject calls is the on-screen order of the fields.
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        MyBase.PatientSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PatientSearch"
        ' The negative top margin pulls the panel up 20 pixels toward whatever precedes it in the
        ' UpdatePanel's content. The 8-pixel padding together with border-box sizing keeps the 100
        ' percent width from overflowing.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: #000; height: 100%; width: 100%;" & vbCrLf & "                    box-sizing: border-box; padding: 8px; margin-top: -20px;")
        ' Children go in through IParserAccessor, the same route the page parser uses, so each one
        ' is appended to the div's Controls in call order.
        Dim parser As IParserAccessor = ctrl
        ' This literal opens DivLeftSelection, which is closed in a later literal or resource
        ' chunk. Editing the markup in one piece means keeping the tags balanced across the
        ' others.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivLeftSelection"" class=""LGBorder"" style=""width: 100%; margin-top: 14px;" & vbCrLf & "                        background-color: rgba(133, 133, 133, 0.04); height: 100%;"">" & vbCrLf & "                        "))
        ' hidHeight is the first child, placed ahead of any visible field, so it renders at the
        ' top of the selection div opened by the previous literal.
        Dim hidHeightCtrl As HtmlInputHidden = Me.__BuildControlhidHeight()
        parser.AddParsedSubObject(hidHeightCtrl)
        ' Each field's label and wrapping div open in the literal before the field and close in
        ' the literal after it. Every field therefore sits between two literals whose tags pair
        ' up.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""input_div marginp"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Patient ID</p>" & vbCrLf & "                            "))
        Dim patientIdCtrl As HtmlInputText = Me.__BuildControltxtPatientID()
        parser.AddParsedSubObject(patientIdCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Patient Name" & vbCrLf & "                            </p>" & vbCrLf & "                            "))
        Dim patientNameCtrl As HtmlInputText = Me.__BuildControltxtPatientName()
        parser.AddParsedSubObject(patientNameCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Visit Date From</p>" & vbCrLf & "                            "))
        Dim fromVisitCtrl As HtmlInputText = Me.__BuildControltxtFrmVisit()
        parser.AddParsedSubObject(fromVisitCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Mobile</p>" & vbCrLf & "                            "))
        Dim mobileCtrl As HtmlInputText = Me.__BuildControltxtMobile()
        parser.AddParsedSubObject(mobileCtrl)
        ' Resource-based literals take an offset and a length into the shared string resource. The
        ' chunks lie end to end: this one covers 0 to 277, so the next starts at 277.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 277, True))
        ' The markup that separates the mobile box from this select comes from the shared
        ' resource, not from an inline string. Changing it means editing the resource and every
        ' offset after it.
        Dim salutationCtrl As HtmlSelect = Me.__BuildControlcmbSalutation()
        parser.AddParsedSubObject(salutationCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Patient Type</p>" & vbCrLf & "                            "))
        Dim patientTypeCtrl As HtmlSelect = Me.__BuildControlcmbPatientType()
        parser.AddParsedSubObject(patientTypeCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Visit Date To</p>" & vbCrLf & "                            "))
        Dim toVisitCtrl As HtmlInputText = Me.__BuildControltxtToVisit()
        ' The date boxes are not adjacent in the child order. From follows Patient Name and To
        ' follows Patient Type, so any restyling that assumes neighbouring dates has to account
        ' for the fields in between.
        parser.AddParsedSubObject(toVisitCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Phone</p>" & vbCrLf & "                            "))
        Dim phoneCtrl As HtmlInputText = Me.__BuildControltxtPhone()
        parser.AddParsedSubObject(phoneCtrl)
        ' This chunk starts at 277, where the previous one ended (0 + 277), and runs for 277 more.
        ' The next therefore starts at 554.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(277, 277, True))
        ' The third argument of each resource-based literal marks the chunk as holding only ASCII
        ' characters. All chunks on this page pass True.
        Dim specialityCtrl As HtmlSelect = Me.__BuildControlcmbSpeciality()
        parser.AddParsedSubObject(specialityCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Occupation</p>" & vbCrLf & "                            "))
        Dim occupationCtrl As HtmlSelect = Me.__BuildControlcmbOccupation()
        parser.AddParsedSubObject(occupationCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Organization</p>" & vbCrLf & "                            "))
        Dim organizationCtrl As HtmlSelect = Me.__BuildControlcmbOrganization()
        parser.AddParsedSubObject(organizationCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Doctor</p>" & vbCrLf & "                            "))
        Dim doctorCtrl As HtmlSelect = Me.__BuildControlcmbDoctor()
        parser.AddParsedSubObject(doctorCtrl)
        ' This chunk starts at 554 (277 + 277), and 554 + 305 = 859 is where the next one begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(554, 305, True))
        Dim refHospitalCtrl As HtmlSelect = Me.__BuildControlcmbRefHospital()
        parser.AddParsedSubObject(refHospitalCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                         <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Ref.Doctor</p>" & vbCrLf & "                            "))
        Dim refDoctorCtrl As HtmlSelect = Me.__BuildControlcmbRefDcotor()
        parser.AddParsedSubObject(refDoctorCtrl)
        ' This chunk starts at 859 and is 263 long, ending at 1122.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(859, 263, True))
        ' The two visit-type boxes are siblings in the same panel. The New Visit label literal
        ' sits between them, and the markup after the revisit box comes from the resource chunk
        ' that follows it.
        Dim newVisitCtrl As HtmlInputCheckBox = Me.__BuildControlchkNewVisit()
        parser.AddParsedSubObject(newVisitCtrl)
        ' The label's for attribute names chkNewVisit. It matches the rendered id only while the
        ' control's ClientID equals its ID. A change that alters ClientID, such as an added naming
        ' container, would break the click-to-toggle link between label and box.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <label for=""chkNewVisit"" style=""padding-left: 5px;"">" & vbCrLf & "                                New Visit</label>" & vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            "))
        Dim reVisitCtrl As HtmlInputCheckBox = Me.__BuildControlchkReVisit()
        parser.AddParsedSubObject(reVisitCtrl)
        ' This chunk covers 1122 to 1575 (1122 + 453), and the one after the Clear button starts
        ' at 1575.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1122, 453, True))
        ' Search and Clear are added back to back with only whitespace between them, so they
        ' render next to each other at the foot of the filter panel.
        Dim searchButton As Button = Me.__BuildControlbtnPatientSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim clearButton As HtmlInputButton = Me.__BuildControlbtnClear()
        parser.AddParsedSubObject(clearButton)
        ' This chunk covers 1575 to 1845, leaving 1845 as the starting point for the results
        ' section's chunks.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1575, 270, True))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As TableItemStyle)
        ' Sets a fixed 25-pixel row height for the visible results grid.
        Dim height As Unit = New Unit(25.0R, UnitType.Pixel)
        ' The row style applies only to normal data rows. This grid sets no alternating-row,
        ' header or pager height, so those rows keep their default sizing.
        __ctrl.Height = height
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As PagerSettings)
        ' Numeric mode with First/Last renders numbered page links plus "First" and "Last" at the
        ' ends.
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        ' With NumericFirstLast the pager shows page numbers plus First and Last. The Next and
        ' Prev. texts are used only by the next/previous modes, so they appear only if Mode is
        ' changed.
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        ' The pager row gets the pgr class as its only pager style, so the look of the page links
        ' depends on that CSS class.
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As DataBoundLiteralControl
        ' The control is built with two static strings and one bound slot, rendered as static 0,
        ' bound 0, static 1. That puts the serial number between the two whitespace strings.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' The two static strings are the whitespace from the markup around the expression. The
        ' rendered cell holds the number padded by a line break and indentation.
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        ' The handler is attached to each literal instance. A new literal is built for each row
        ' when the template is instantiated, so the handler fires once per row during DataBind.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
        Return ctrl
    End Function

    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is always the literal built above, because that is the only place this handler is
        ' attached, so the cast cannot meet another control type.
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The cast requires the literal to sit inside a data-bound row. Placed anywhere else,
        ' BindingContainer is not an IDataItemContainer and the cast throws.
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' DataItemIndex counts from the start of the bound data, not the current page, so
        ' numbering continues across pages. With a page size of 10, the first row on page 3 has
        ' index 20 and shows 21.
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        ' The ItemTemplate's delegate invokes this once for each data row. The container passed in
        ' is that row's cell, so each row gets its own literal and its own serial number.
        Dim serialLiteral As DataBoundLiteralControl = Me.__BuildControl__control10()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(serialLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ' No extractor is passed, so this template only displays values and gives nothing back for
        ' two-way binding.
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        ' The header shows Sl#, while the cell content is the computed serial number, not a field
        ' from the data.
        ctrl.HeaderText = "Sl#"
        ' The header style builder for this column sets nothing. The Sl# header keeps the grid's
        ' default alignment, unlike the other columns, which force left alignment.
        Me.__BuildControl__control11(ctrl.HeaderStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ' DataField names must match columns in the bound data. A name missing from the source
        ' makes the grid throw when it binds.
        ctrl.DataField = "PT_NO"
        ctrl.HeaderText = "Patient ID"
        ' Header and item cells are both left-aligned explicitly. Without these settings they
        ' would take whatever alignment the grid's skin or CSS gives.
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies the page's style sheet theme skin for Label, if there is
        ' one, before the ID is set. Properties assigned afterwards therefore win over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ' The same ID appears in every row, which is allowed because each GridView row is its own
        ' naming container.
        ctrl.ID = "PTC_PTNAME"
        ' Me.Eval in the handler reads the data item that is current during binding, so this label
        ' shows data only when the grid is data-bound.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Return ctrl
    End Function

    ''' <summary>
    ''' Each Me.Eval call goes through DataBinder to the current row's data item, looked up by field
    ''' name. A name the item lacks makes Eval throw, so sac_alias and PatientName must both be
    ''' present in whatever is bound.
    ''' </summary>
    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' Dots are stripped from the alias and a single ". " is added back. "Mr." and "Ravi"
        ' become "Mr. Ravi". A DBNull alias turns into "" through ToString, which gives ". Ravi".
        target.Text = Convert.ToString(Me.Eval("sac_alias").ToString().Replace(".", "") & ". " & Me.Eval("PatientName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' The label sits between two whitespace literals copied from the markup. Only the label is
        ' data-bound; the literals render unchanged in every row.
        Dim nameLabel As Label = Me.__BuildControl__control15()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)
        ctrl.HeaderText = "Patient Name"
        Me.__BuildControl__control16(ctrl.HeaderStyle)
        ' The item cells get the PInfoTd class as well as left alignment. The Patient Name, Doctor
        ' Name and Policy Period columns all share this item style.
        Me.__BuildControl__control17(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ' No DataFormatString is set, so the value prints through its own ToString under the
        ' current culture, and a date-time column shows whatever that default layout gives.
        ' BoundField HTML-encodes the text by default.
        ctrl.DataField = "VSD_DATE"
        ctrl.HeaderText = "Visit Date"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The doctorname ID repeats in every row, and the hidden grid's doctor column uses it
        ' again. Each grid row is a separate naming container, so the IDs do not clash.
        ctrl.ID = "doctorname"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return ctrl
    End Function

    ''' <summary>
    ''' This handler follows the same binding pattern as the name label. It runs once per row during
    ''' DataBind and reads doctorname from that row's data item.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' VB string concatenation treats a DBNull doctor name as empty, so a missing name renders
        ' as just "Dr. ".
        target.Text = Convert.ToString("Dr. " & Me.Eval("doctorname"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim doctorLabel As Label = Me.__BuildControl__control21()
        parser.AddParsedSubObject(doctorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
        ctrl.HeaderText = "Doctor Name"
        Me.__BuildControl__control22(ctrl.HeaderStyle)
        Me.__BuildControl__control23(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ' ptc_sex is shown exactly as stored. No mapping from codes to words happens in this
        ' column.
        ctrl.DataField = "ptc_sex"
        ctrl.HeaderText = "Gender"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Age"
        ctrl.HeaderText = "Age"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "policyno"
        ctrl.HeaderText = "Policy#"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "policyPeriod"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control29
        Return ctrl
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' The label shows pfromdate converted with the current culture. A DBNull value becomes an
        ' empty string.
        target.Text = Convert.ToString(Me.Eval("pfromdate"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim periodLabel As Label = Me.__BuildControl__control29()
        parser.AddParsedSubObject(periodLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28), Nothing)
        ctrl.HeaderText = "Policy Period"
        Me.__BuildControl__control30(ctrl.HeaderStyle)
        Me.__BuildControl__control31(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_LOPHONE"
        ctrl.HeaderText = "Phone Number"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ' Starts hidden. The matching column-picker box, ptPhone, also starts unchecked, so the
        ' picker and the grid agree on first load.
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_MOBILE"
        ctrl.HeaderText = "Mobile"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ' Hidden fields render no cell at all, neither header nor data, rather than a cell hidden
        ' by CSS. Showing the column means setting Visible on the server and rendering the grid
        ' again.
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_EMAIL"
        ctrl.HeaderText = "Email"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "EmployeeID"
        ctrl.HeaderText = "Employee ID"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Occupation"
        ctrl.HeaderText = "Occupation"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "insurance"
        ctrl.HeaderText = "Insurance"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "dora"
        ctrl.HeaderText = "Appointment/Direct"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "vsn_token"
        ctrl.HeaderText = "Token#"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ' Visible True is already a field's default, so this line changes nothing at run time.
        ' Token#, Consulting Room, Ref.Hosp and Ref.Doctor are the later columns that start shown.
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "vsd_apptime"
        ctrl.HeaderText = "Appointment Time"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Guardian"
        ctrl.HeaderText = "Guardian"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "ROOM"
        ctrl.HeaderText = "Consulting Room"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Speciality"
        ctrl.HeaderText = "Speciality"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "ORGANISATION"
        ctrl.HeaderText = "Organisation"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "RHC_DESC"
        ctrl.HeaderText = "Ref.Hosp"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "REFDOCNAME"
        ctrl.HeaderText = "Ref.Doctor"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Columns are addressed by position in the Columns collection. Inserting, removing or
    ''' reordering a field shifts the index of every later column. Sl# is 0, Patient ID 1, and so on
    ''' through Ref.Doctor at 23.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
        ' Each field builder returns a new field, and Add appends it, so a column's index is its
        ' position in this sequence. For example, Token# is 16, Guardian 18 and Consulting Room
        ' 19.
        Dim slNoField As TemplateField = Me.__BuildControl__control8()
        __ctrl.Add(slNoField)
        Dim patientIdField As BoundField = Me.__BuildControl__control12()
        __ctrl.Add(patientIdField)
        Dim patientNameField As TemplateField = Me.__BuildControl__control13()
        __ctrl.Add(patientNameField)
        Dim visitDateField As BoundField = Me.__BuildControl__control18()
        __ctrl.Add(visitDateField)
        Dim doctorNameField As TemplateField = Me.__BuildControl__control19()
        __ctrl.Add(doctorNameField)
        Dim genderField As BoundField = Me.__BuildControl__control24()
        __ctrl.Add(genderField)
        Dim ageField As BoundField = Me.__BuildControl__control25()
        __ctrl.Add(ageField)
        Dim policyNoField As BoundField = Me.__BuildControl__control26()
        __ctrl.Add(policyNoField)
        Dim policyPeriodField As TemplateField = Me.__BuildControl__control27()
        __ctrl.Add(policyPeriodField)
        ' Phone Number is index 9. Indexes 9 through 15 all start hidden, as do Appointment Time
        ' at 17, Guardian at 18, Speciality at 20 and Organisation at 21.
        Dim phoneField As BoundField = Me.__BuildControl__control32()
        __ctrl.Add(phoneField)
        Dim mobileField As BoundField = Me.__BuildControl__control33()
        __ctrl.Add(mobileField)
        Dim emailField As BoundField = Me.__BuildControl__control34()
        __ctrl.Add(emailField)
        Dim employeeIdField As BoundField = Me.__BuildControl__control35()
        __ctrl.Add(employeeIdField)
        Dim occupationField As BoundField = Me.__BuildControl__control36()
        __ctrl.Add(occupationField)
        Dim insuranceField As BoundField = Me.__BuildControl__control37()
        __ctrl.Add(insuranceField)
        Dim appointmentField As BoundField = Me.__BuildControl__control38()
        __ctrl.Add(appointmentField)
        Dim tokenField As BoundField = Me.__BuildControl__control39()
        __ctrl.Add(tokenField)
        Dim appTimeField As BoundField = Me.__BuildControl__control40()
        __ctrl.Add(appTimeField)
        Dim guardianField As BoundField = Me.__BuildControl__control41()
        __ctrl.Add(guardianField)
        Dim roomField As BoundField = Me.__BuildControl__control42()
        __ctrl.Add(roomField)
        Dim specialityField As BoundField = Me.__BuildControl__control43()
        __ctrl.Add(specialityField)
        Dim organisationField As BoundField = Me.__BuildControl__control44()
        __ctrl.Add(organisationField)
        Dim refHospitalField As BoundField = Me.__BuildControl__control45()
        __ctrl.Add(refHospitalField)
        Dim refDoctorField As BoundField = Me.__BuildControl__control46()
        __ctrl.Add(refDoctorField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdPatients() As GridView
        Dim ctrl As GridView = New GridView()
        MyBase.grdPatients = ctrl
        ' The grid's skin is applied before its own properties. CssClass, border, spacing and
        ' width set below therefore take precedence over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdPatients"
        ' grdPatient is the one class this grid has that the hidden grid lacks; both grids share
        ' CommonTable and dataTable.
        ctrl.CssClass = "CommonTable dataTable grdPatient"
        ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ' CellSpacing 0, GridLines None and BorderStyle None leave the table's borders and spacing
        ' to CSS. The CellPadding of 4 still renders on the table.
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 4
        ' With paging on, a click on a pager link raises PageIndexChanging. The grid throws if no
        ' handler for that event is attached.
        ctrl.AllowPaging = True
        ' AutoGenerateColumns is off, so only the fields added by the column builder appear. Extra
        ' columns in the bound data are ignored rather than shown.
        ctrl.AutoGenerateColumns = False
        ' The page size of 10 also fixes the serial-number arithmetic in the Sl# column: page n
        ' starts at 10 × (n − 1) + 1.
        ctrl.PageSize = 10
        ctrl.GridLines = GridLines.None
        Dim width As Unit = New Unit(100.0R, UnitType.Percentage)
        ' A width of 100 percent fills the scrolling wrapper div, which is itself 99 percent of
        ' its parent. Wider content then overflows into the wrapper's horizontal scroll.
        ctrl.Width = width
        Me.__BuildControl__control4(ctrl.RowStyle)
        Me.__BuildControl__control5(ctrl.PagerSettings)
        Me.__BuildControl__control6(ctrl.PagerStyle)
        Me.__BuildControl__control7(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSearchListDiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        MyBase.SearchListDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "SearchListDiv"
        ' The results area takes 93 percent of its parent's height. It sits directly after the
        ' filter panel inside the UpdatePanel's content.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 93%; margin: 0px; padding: 0px;" & vbCrLf & "                    box-sizing: border-box;")
        Dim parser As IParserAccessor = ctrl
        ' The grid is wrapped in a horizontally scrolling div, so showing many columns widens the
        ' scroll area instead of the page.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divPatientGrid"" style=""box-sizing: border-box; width: 99%; padding: 0px;" & vbCrLf & "                        margin: 0px; left: 10px; overflow-x: auto; overflow-y: hidden;"">" & vbCrLf & "                        "))
        Dim patientsGrid As GridView = Me.__BuildControlgrdPatients()
        ' The grid is the only server control in this div. The wrapper div around it is plain
        ' markup, so code-behind cannot reach divPatientGrid as a server control.
        parser.AddParsedSubObject(patientsGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        MyBase.btnClose = ctrl
        ctrl.TemplateControl = Me
        ' btnClose is a div, not a button. No server-side click handling is attached to it in this
        ' file.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right;")
        ctrl.ID = "btnClose"
        Dim parser As IParserAccessor = ctrl
        ' The image path is relative to the page's folder, so it resolves one level up from
        ' FrontDesk into Img. Moving the page to another depth changes where it points.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <img src=""../Img/boxclose.png"">" & vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptvisitDate() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptvisitDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' Picker boxes get an ID but no Name or Value. A checked box posts the browser's default
        ' value under its UniqueID, and server code reads the state through Checked.
        ctrl.ID = "ptvisitDate"
        ' Every picker box shares tabindex 20, so among themselves they are tabbed in document
        ' order.
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ' Each picker box's initial Checked state mirrors the initial Visible value of the grid
        ' column it stands for. Visit date, doctor, ID, name, gender, age, policy, policy period,
        ' token, room and both referral columns start checked and visible.
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptDoctor() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptDoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptDoctor"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptid() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptid = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptid"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptName() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptName"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptGender() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptGender = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptGender"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptAge() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptAge"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptPolicy() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptPolicy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptPolicy"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptPoPeriod() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptPoPeriod = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptPoPeriod"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptPhone() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptPhone = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' Left unchecked to match the hidden Phone Number column. The same holds for mobile,
        ' employee ID, occupation, insurance, appointment/direct, appointment time, email,
        ' guardian, speciality and organisation.
        ctrl.ID = "ptPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptMobile() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptMobile = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptMobile"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptEId() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptEId = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptEId"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptOccu() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptOccu = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptOccu"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptInsur() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptInsur = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptInsur"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptAORD() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptAORD = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptAORD"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptToken() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptToken = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptToken"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptApTime() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptApTime = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptApTime"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlptEmail() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.ptEmail = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "ptEmail"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkGuardian() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ' From here on the picker boxes use the chk prefix instead of pt: chkGuardian, chkDrRoom,
        ' chkSpeciality, chkOrganisation, chkRefHospital and chkRefDoctor. Code that looks boxes
        ' up by ID has to use each exact name.
        MyBase.chkGuardian = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkGuardian"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkDrRoom() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkDrRoom = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkDrRoom"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkSpeciality() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkSpeciality = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkSpeciality"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOrganisation() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkOrganisation = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkOrganisation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRefHospital() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkRefHospital = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRefHospital"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ' Checked is set after tabindex here, the reverse of the earlier boxes. The order of these
        ' two assignments has no effect on the result.
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRefDoctor() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        MyBase.chkRefDoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRefDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOK() As HtmlButton
        Dim ctrl As HtmlButton = New HtmlButton()
        MyBase.btnOK = ctrl
        ' HtmlButton renders a button element whose content is the child literal added below. The
        ' caption is that OK text rather than a value attribute.
        ctrl.ID = "btnOK"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' This is a submit button inside the UpdatePanel's content, so pressing OK posts back
        ' asynchronously and only the panel is re-rendered.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        ' Absolute positioning pins OK to the top-right of its nearest positioned ancestor, 10
        ' pixels from the right and 7 pixels from the top.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: absolute;" & vbCrLf & "                                    right: 10px; top: 7px; width: 50px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    OK" & vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtndivok() As HtmlGenericControl
        ' btndivok is a ul with the ftr_btn class, the same class as the footer list btnDiv, so
        ' both lists get the same button-bar styling.
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("ul")
        MyBase.btndivok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btndivok"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        ' Visible is set explicitly to True. Setting it False would drop the list and the OK
        ' button from the output entirely.
        ctrl.Visible = True
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <li>" & vbCrLf & "                                "))
        Dim okButton As HtmlButton = Me.__BuildControlbtnOK()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </li>" & vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the UpdatePanel's content: the filter panel, the results grid, and the column-picker
    ''' dialog with its checkboxes and OK button. Everything here is re-rendered on each async
    ''' postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The content template's children are added in this order: filter panel, results list,
        ' then the column-picker dialog's markup and controls. That is also their render order
        ' inside the panel.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim patientSearchCtrl As HtmlGenericControl = Me.__BuildControlPatientSearch()
        parser.AddParsedSubObject(patientSearchCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim searchListCtrl As HtmlGenericControl = Me.__BuildControlSearchListDiv()
        parser.AddParsedSubObject(searchListCtrl)
        ' Resource chunks continue from 1845, where the filter panel's last chunk ended. Each
        ' following pair starts at the previous offset plus length: 1845 + 579 = 2424, 2424 + 294
        ' = 2718, and so on.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1845, 579, True))
        Dim closeCtrl As HtmlGenericControl = Me.__BuildControlbtnClose()
        ' The close div follows the first dialog chunk. After it, one resource chunk comes before
        ' each picker box through chkOrganisation, while chkRefHospital and chkRefDoctor are
        ' preceded by inline literals instead.
        parser.AddParsedSubObject(closeCtrl)
        ' This chunk starts at 2424 (1845 + 579).
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2424, 294, True))
        Dim visitDateCheck As HtmlInputCheckBox = Me.__BuildControlptvisitDate()
        parser.AddParsedSubObject(visitDateCheck)
        ' Offsets are absolute positions in one shared resource, laid end to end. Lengthening any
        ' chunk moves every later offset, including the form's chunk at 8971 and the leading page
        ' chunk at 9235.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2718, 287, True))
        Dim doctorCheck As HtmlInputCheckBox = Me.__BuildControlptDoctor()
        parser.AddParsedSubObject(doctorCheck)
        ' 3005 is 2718 plus 287. Each offset in this run is the previous offset plus the previous
        ' length: for example, 3290 = 3005 + 285 and 3570 = 3290 + 280.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3005, 285, True))
        Dim patientIdCheck As HtmlInputCheckBox = Me.__BuildControlptid()
        parser.AddParsedSubObject(patientIdCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3290, 280, True))
        Dim nameCheck As HtmlInputCheckBox = Me.__BuildControlptName()
        parser.AddParsedSubObject(nameCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3570, 284, True))
        Dim genderCheck As HtmlInputCheckBox = Me.__BuildControlptGender()
        parser.AddParsedSubObject(genderCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3854, 341, True))
        Dim ageCheck As HtmlInputCheckBox = Me.__BuildControlptAge()
        parser.AddParsedSubObject(ageCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4195, 274, True))
        Dim policyCheck As HtmlInputCheckBox = Me.__BuildControlptPolicy()
        parser.AddParsedSubObject(policyCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4469, 281, True))
        Dim policyPeriodCheck As HtmlInputCheckBox = Me.__BuildControlptPoPeriod()
        parser.AddParsedSubObject(policyPeriodCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4750, 289, True))
        ' ptPhone is the first picker box built without Checked, so from here the dialog mixes
        ' checked and unchecked boxes. ptToken and chkDrRoom are the later ones that start
        ' checked, along with chkRefHospital and chkRefDoctor at the end.
        Dim phoneCheck As HtmlInputCheckBox = Me.__BuildControlptPhone()
        parser.AddParsedSubObject(phoneCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5039, 278, True))
        Dim mobileCheck As HtmlInputCheckBox = Me.__BuildControlptMobile()
        parser.AddParsedSubObject(mobileCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5317, 341, True))
        Dim employeeIdCheck As HtmlInputCheckBox = Me.__BuildControlptEId()
        parser.AddParsedSubObject(employeeIdCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5658, 282, True))
        Dim occupationCheck As HtmlInputCheckBox = Me.__BuildControlptOccu()
        parser.AddParsedSubObject(occupationCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5940, 282, True))
        Dim insuranceCheck As HtmlInputCheckBox = Me.__BuildControlptInsur()
        parser.AddParsedSubObject(insuranceCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6222, 282, True))
        Dim appointmentCheck As HtmlInputCheckBox = Me.__BuildControlptAORD()
        parser.AddParsedSubObject(appointmentCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6504, 290, True))
        Dim tokenCheck As HtmlInputCheckBox = Me.__BuildControlptToken()
        parser.AddParsedSubObject(tokenCheck)
        ' The run stays gap-free to its end. For example, 6794 + 340 = 7134, the next offset, and
        ' 7424 + 278 = 7702.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6794, 340, True))
        Dim appTimeCheck As HtmlInputCheckBox = Me.__BuildControlptApTime()
        parser.AddParsedSubObject(appTimeCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7134, 290, True))
        ' The dialog places ptEmail after ptApTime, while Email is column 11 in grdPatients,
        ' between Mobile and Employee ID. Dialog order is not grid column order, so a position in
        ' one cannot be used as an index into the other.
        Dim emailCheck As HtmlInputCheckBox = Me.__BuildControlptEmail()
        parser.AddParsedSubObject(emailCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7424, 278, True))
        Dim guardianCheck As HtmlInputCheckBox = Me.__BuildControlchkGuardian()
        parser.AddParsedSubObject(guardianCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7702, 285, True))
        Dim roomCheck As HtmlInputCheckBox = Me.__BuildControlchkDrRoom()
        parser.AddParsedSubObject(roomCheck)
        ' This chunk starts at 7987 (7702 + 285) and runs 351, so the next starts at 8338.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7987, 351, True))
        Dim specialityCheck As HtmlInputCheckBox = Me.__BuildControlchkSpeciality()
        parser.AddParsedSubObject(specialityCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8338, 289, True))
        Dim organisationCheck As HtmlInputCheckBox = Me.__BuildControlchkOrganisation()
        parser.AddParsedSubObject(organisationCheck)
        ' For the last boxes the table cells and label elements are inline. Each label's for
        ' attribute equals the box's ID, so clicking the text toggles the box as long as the
        ' rendered id equals that ID.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkOrganisation"">Organisation</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            "))
        Dim refHospitalCheck As HtmlInputCheckBox = Me.__BuildControlchkRefHospital()
        parser.AddParsedSubObject(refHospitalCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                             <label for=""chkRefHospital"">Ref.Hospital</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            "))
        Dim refDoctorCheck As HtmlInputCheckBox = Me.__BuildControlchkRefDoctor()
        parser.AddParsedSubObject(refDoctorCheck)
        ' This chunk starts at 8627 (8338 + 289). It ends at 8971, where the form's chunk after
        ' the ScriptManager begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8627, 344, True))
        Dim okList As HtmlGenericControl = Me.__BuildControlbtndivok()
        parser.AddParsedSubObject(okList)
        ' This closes two divs opened in earlier chunks, so the dialog's opening markup and this
        ' literal must change together.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As AsyncPostBackTrigger
        Dim ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        ' ControlID is matched against the button's ID. Renaming btnPatientSearch without updating
        ' it makes the trigger fail to find its control.
        ctrl.ControlID = "btnPatientSearch"
        ' The button also sits inside the panel's own content, where child controls already post
        ' back asynchronously by default. This trigger names the event explicitly.
        ctrl.EventName = "Click"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As AsyncPostBackTrigger
        Dim ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        ctrl.ControlID = "btnClear"
        ' The event name must exist on the control's type. HtmlInputButton raises ServerClick,
        ' whereas Button raises Click, and a name the control lacks throws when the trigger is
        ' registered.
        ctrl.EventName = "ServerClick"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim searchTrigger As AsyncPostBackTrigger = Me.__BuildControl__control48()
        __ctrl.Add(searchTrigger)
        Dim clearTrigger As AsyncPostBackTrigger = Me.__BuildControl__control49()
        __ctrl.Add(clearTrigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        MyBase.UpdatePanel1 = ctrl
        ' Content is instantiated from the template into the panel, so the controls built by
        ' control3 belong to the panel and are refreshed with it.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        ctrl.ID = "UpdatePanel1"
        ' The triggers are attached while the panel is being built, before it joins the form, so
        ' both are in place when the panel initialises.
        Me.__BuildControl__control47(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnViewColumn() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        MyBase.btnViewColumn = ctrl
        ' Type "button" means this input does not submit the form on its own. Any action comes
        ' from script.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnViewColumn"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' Value is the visible caption of an input button.
        ctrl.Value = "Change Column Visibility"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Show/Hide Columns")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExportExcel() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        MyBase.btnExportExcel = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnExportExcel"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' Like the other footer buttons, this renders as a plain button, so export does not start
        ' a postback by itself.
        ctrl.Value = "Export to Excel"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Download as Excel")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgViewSearch() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        MyBase.imgViewSearch = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "imgViewSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' Back is narrowed to 70 pixels. The other two footer buttons set no width of their own.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
        ' "Back" also renders as a non-submitting button.
        ctrl.Value = "Back"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Back to Search Screen")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("ul")
        MyBase.btnDiv = ctrl
        ctrl.ID = "btnDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        ' The footer bar holds the column, export and back buttons. It sits outside the
        ' UpdatePanel, so an async postback does not re-render it.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-top: 0px; text-align: right;" & vbCrLf & "                padding: 8px; background-color: #e4e4e4;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    "))
        Dim viewColumnButton As HtmlInputButton = Me.__BuildControlbtnViewColumn()
        parser.AddParsedSubObject(viewColumnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        Dim exportButton As HtmlInputButton = Me.__BuildControlbtnExportExcel()
        parser.AddParsedSubObject(exportButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        Dim backButton As HtmlInputButton = Me.__BuildControlimgViewSearch()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivdemmy() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        ' divdemmy is used as named. Its style fixes it 23 pixels above the bottom of the viewport
        ' across the full width, so when shown it floats over the page rather than flowing after
        ' the panel.
        MyBase.divdemmy = ctrl
        ctrl.ID = "divdemmy"
        ' display:none only hides the bar in the browser. Unlike Visible = False, the markup is
        ' still sent and script can show it.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 20px; position: fixed; bottom: 23px;" & vbCrLf & "            text-align: center; width: 100%; display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim buttonList As HtmlGenericControl = Me.__BuildControlbtnDiv()
        parser.AddParsedSubObject(buttonList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
        ' The hidden grid uses a 30-pixel height for rows, alternating rows and the header, set by
        ' this and the next two builders.
        Dim height As Unit = New Unit(30.0R, UnitType.Pixel)
        __ctrl.Height = height
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control51(ByVal __ctrl As TableItemStyle)
        Dim height As Unit = New Unit(30.0R, UnitType.Pixel)
        __ctrl.Height = height
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
        Dim height As Unit = New Unit(30.0R, UnitType.Pixel)
        __ctrl.Height = height
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As PagerSettings)
        ' The hidden grid's pager matches grdPatients: numeric links with First and Last, plus
        ' Next and Prev. texts that this mode does not display.
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As DataBoundLiteralControl
        ' This is the same serial-number literal as grdPatients' Sl# column, with shallower
        ' indentation in its static strings. Numbering again counts from the start of the data,
        ' not the page.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control58
        Return ctrl
    End Function

    Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control57(ByVal __ctrl As Control)
        Dim serialLiteral As DataBoundLiteralControl = Me.__BuildControl__control58()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(serialLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control57), Nothing)
        ' This Sl# column has no header style builder, so its header is not forced to the left
        ' like the other columns.
        ctrl.HeaderText = "Sl#"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "VSD_DATE"
        ctrl.HeaderText = "Visit Date"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "doctorname"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control62
        Return ctrl
    End Function

    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString("Dr. " & Me.Eval("doctorname"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim doctorLabel As Label = Me.__BuildControl__control62()
        parser.AddParsedSubObject(doctorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control63(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control64(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control61), Nothing)
        ctrl.HeaderText = "Doctor Name"
        Me.__BuildControl__control63(ctrl.HeaderStyle)
        Me.__BuildControl__control64(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PT_NO"
        ctrl.HeaderText = "Patient ID"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "PTC_PTNAME"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control68
        Return ctrl
    End Function

    Public Sub __DataBinding__control68(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString(Me.Eval("sac_alias").ToString().Replace(".", "") & ". " & Me.Eval("PatientName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control67(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameLabel As Label = Me.__BuildControl__control68()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control69(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control70(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control67), Nothing)
        ' The header reads Name here but Patient Name in grdPatients. Code that matches columns by
        ' header text sees different strings in the two grids.
        ctrl.HeaderText = "Name"
        Me.__BuildControl__control69(ctrl.HeaderStyle)
        Me.__BuildControl__control70(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "ptc_sex"
        ctrl.HeaderText = "Gender"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Age"
        ctrl.HeaderText = "Age"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "policyno"
        ctrl.HeaderText = "Policy#"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As Label
        Dim ctrl As Label = New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The ID here is lblPolicyFrom, while the matching label in grdPatients is policyPeriod. A
        ' FindControl in a row must use the ID for the grid being searched.
        ctrl.ID = "lblPolicyFrom"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control76
        Return ctrl
    End Function

    Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString(Me.Eval("pfromdate"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control75(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim policyFromLabel As Label = Me.__BuildControl__control76()
        parser.AddParsedSubObject(policyFromLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control78(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As TemplateField
        Dim ctrl As TemplateField = New TemplateField()
        ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control75), Nothing)
        ctrl.HeaderText = "Policy Period"
        Me.__BuildControl__control77(ctrl.HeaderStyle)
        Me.__BuildControl__control78(ctrl.ItemStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_LOPHONE"
        ctrl.HeaderText = "Phone Number"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_MOBILE"
        ctrl.HeaderText = "Mobile"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "PTC_EMAIL"
        ctrl.HeaderText = "Email"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "EmployeeID"
        ctrl.HeaderText = "Employee ID"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Occupation"
        ctrl.HeaderText = "Ocuupation"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "insurance"
        ctrl.HeaderText = "Insurance"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "dora"
        ctrl.HeaderText = "Appointment/Direct"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "vsn_token"
        ctrl.HeaderText = "Token#"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "vsd_apptime"
        ctrl.HeaderText = "Appointment Time"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "ROOM"
        ctrl.HeaderText = "Consulting Room"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "Speciality"
        ctrl.HeaderText = "Speciality"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "ORGANISATION"
        ctrl.HeaderText = "Organisation"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "RHC_DESC"
        ctrl.HeaderText = "Ref.Hosp"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As BoundField
        Dim ctrl As BoundField = New BoundField()
        ctrl.DataField = "REFDOCNAME"
        ctrl.HeaderText = "Ref.Doctor"
        ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        ctrl.Visible = True
        Return ctrl
    End Function

    ''' <summary>
    ''' The column order here differs from grdPatients: Visit Date and Doctor Name come before
    ''' Patient ID, and there is no Guardian column. An index valid in one grid points at a
    ''' different column in the other.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As DataControlFieldCollection)
        ' Ref.Doctor ends up at index 22 here, one lower than in grdPatients, because there is no
        ' Guardian column; Consulting Room moves from 19 to 18 for the same reason. Visit Date is
        ' 1 and Patient ID 3 here, against 3 and 1 in grdPatients.
        Dim slNoField As TemplateField = Me.__BuildControl__control56()
        __ctrl.Add(slNoField)
        Dim visitDateField As BoundField = Me.__BuildControl__control59()
        __ctrl.Add(visitDateField)
        Dim doctorNameField As TemplateField = Me.__BuildControl__control60()
        __ctrl.Add(doctorNameField)
        Dim patientIdField As BoundField = Me.__BuildControl__control65()
        __ctrl.Add(patientIdField)
        Dim patientNameField As TemplateField = Me.__BuildControl__control66()
        __ctrl.Add(patientNameField)
        Dim genderField As BoundField = Me.__BuildControl__control71()
        __ctrl.Add(genderField)
        Dim ageField As BoundField = Me.__BuildControl__control72()
        __ctrl.Add(ageField)
        Dim policyNoField As BoundField = Me.__BuildControl__control73()
        __ctrl.Add(policyNoField)
        Dim policyPeriodField As TemplateField = Me.__BuildControl__control74()
        __ctrl.Add(policyPeriodField)
        Dim phoneField As BoundField = Me.__BuildControl__control79()
        __ctrl.Add(phoneField)
        Dim mobileField As BoundField = Me.__BuildControl__control80()
        __ctrl.Add(mobileField)
        Dim emailField As BoundField = Me.__BuildControl__control81()
        __ctrl.Add(emailField)
        Dim employeeIdField As BoundField = Me.__BuildControl__control82()
        __ctrl.Add(employeeIdField)
        Dim occupationField As BoundField = Me.__BuildControl__control83()
        __ctrl.Add(occupationField)
        Dim insuranceField As BoundField = Me.__BuildControl__control84()
        __ctrl.Add(insuranceField)
        Dim appointmentField As BoundField = Me.__BuildControl__control85()
        __ctrl.Add(appointmentField)
        Dim tokenField As BoundField = Me.__BuildControl__control86()
        __ctrl.Add(tokenField)
        Dim appTimeField As BoundField = Me.__BuildControl__control87()
        __ctrl.Add(appTimeField)
        Dim roomField As BoundField = Me.__BuildControl__control88()
        __ctrl.Add(roomField)
        Dim specialityField As BoundField = Me.__BuildControl__control89()
        __ctrl.Add(specialityField)
        Dim organisationField As BoundField = Me.__BuildControl__control90()
        __ctrl.Add(organisationField)
        Dim refHospitalField As BoundField = Me.__BuildControl__control91()
        __ctrl.Add(refHospitalField)
        Dim refDoctorField As BoundField = Me.__BuildControl__control92()
        __ctrl.Add(refDoctorField)
    End Sub

    ''' <summary>
    ''' Builds grddummypsearch, a second grid with its own column set and the same paging setup.
    ''' Changes to grdPatients' columns are not reflected here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlgrddummypsearch() As GridView
        Dim ctrl As GridView = New GridView()
        MyBase.grddummypsearch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grddummypsearch"
        ctrl.CssClass = "CommonTable dataTable"
        ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 4
        ' Paging is on with 10 rows a page, as in grdPatients. If this grid is bound and shown, it
        ' also renders only one page of rows at a time.
        ctrl.AllowPaging = True
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 10
        ctrl.GridLines = GridLines.None
        Dim width As Unit = New Unit(100.0R, UnitType.Percentage)
        ctrl.Width = width
        ' Visible False means the grid renders nothing until code sets it visible. It sits outside
        ' the UpdatePanel, directly in the form.
        ctrl.Visible = False
        Me.__BuildControl__control50(ctrl.RowStyle)
        ' AlternatingRowStyle is set only on this grid. grdPatients leaves it at its defaults and
        ' sets a 25-pixel height on normal rows only.
        Me.__BuildControl__control51(ctrl.AlternatingRowStyle)
        Me.__BuildControl__control52(ctrl.HeaderStyle)
        Me.__BuildControl__control53(ctrl.PagerSettings)
        Me.__BuildControl__control54(ctrl.PagerStyle)
        Me.__BuildControl__control55(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlfrmPatientSearch() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        ' ScriptManager and UpdatePanel require a server form, and here every server input on the
        ' page is inside this one form.
        MyBase.frmPatientSearch = ctrl
        ctrl.ID = "frmPatientSearch"
        ' The form's children are added in render order: a whitespace literal, the ScriptManager,
        ' a resource chunk, the progress display, the panel, the footer bar, a closing div and
        ' finally the hidden grid.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The ScriptManager is added before the UpdateProgress and UpdatePanel. Both look it up at
        ' run time and throw if the page has none.
        Dim scriptManagerCtrl As ScriptManager = Me.__BuildControlScriptManger1()
        parser.AddParsedSubObject(scriptManagerCtrl)
        ' This chunk starts at 8971 (8627 + 344) and runs 264, so the next starts at 9235.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8971, 264, True))
        ' No associated panel is set, so this progress display appears for any async postback on
        ' the page.
        Dim progressCtrl As UpdateProgress = Me.__BuildControlUpdateProgess1()
        parser.AddParsedSubObject(progressCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim panelCtrl As UpdatePanel = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panelCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim buttonBarCtrl As HtmlGenericControl = Me.__BuildControldivdemmy()
        parser.AddParsedSubObject(buttonBarCtrl)
        ' This closes a div opened earlier in the form's markup, so the two must be edited
        ' together.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim exportGrid As GridView = Me.__BuildControlgrddummypsearch()
        ' The hidden grid is the last control in the form. It comes after the literal that closes
        ' the div, so it sits outside that div.
        parser.AddParsedSubObject(exportGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the whole page: page settings first, then the leading markup, the form and the
    ''' closing tags, in render order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As frontdesk_opvisitsearch_aspx)
        __ctrl.Title = ""
        ' Event validation is off for this page, so posted values are not checked against what the
        ' server rendered.
        __ctrl.EnableEventValidation = False
        ' Culture is initialised before any control is built. The binding handlers that use
        ' CurrentCulture therefore see the culture chosen here.
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        ' The largest chunk, at offset 9235 (8971 + 264) and 11442 long, holds everything before
        ' the form. The body and html close in the literal after the form.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9235, 11442, True))
        Dim formCtrl As HtmlForm = Me.__BuildControlfrmPatientSearch()
        parser.AddParsedSubObject(formCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters here. The resource pointer must be set before the tree is built, because every
    ''' resource-based literal reads from it. Dependencies are registered after the tree is built.
    ''' Input validation is enabled last.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' MyBase.FrameworkInitialize runs before any of this page's own setup, so the control tree
        ' is built on top of the base class's initialisation.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        ' The tree is built here, before the Init phase. Every control and inherited field
        ' therefore exists by the time code-behind handlers for Init or Load run.
        Me.__BuildControlTree(Me)
        ' The dependencies read once in the constructor are registered for this instance, so the
        ' runtime can tell when the markup or the code-behind changes.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation. Reading form, query string or cookie values that contain
        ' markup-like input then throws an HttpRequestValidationException.
        Me.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' The hash is mixed into view-state validation, so it must stay the same between the request
    ''' that rendered the page and its postback, or the posted view state is rejected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 247326792
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' The override only forwards to the base. The base call drives the page through its life
        ' cycle for this request, starting with FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
