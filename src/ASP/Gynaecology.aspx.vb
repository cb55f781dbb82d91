' Builds the control tree of a gynaecology examination form page in code. The tree has a head with
' meta, title and stylesheet links, and a form that holds a script manager, a progress indicator
' and one update panel wrapping every input and the Save button. FrameworkInitialize drives
' construction: it points the page at a shared string resource and calls __BuildControlTree, which
' calls the head and form builders, which in turn call one builder per control. Each builder
' assigns its new control to a field inherited from EMR_Gynaecology, so the base page's code
' reaches the inputs through those fields. Static markup between controls comes from contiguous
' slices of one string resource, which the constructor loads once per application domain.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class bound to ~/EMR/Gynaecology.aspx that only builds controls; behaviour lives in the
    ''' base page, and the IRequiresSessionState marker gives each request read-write access to
    ''' session state.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_gynaecology_aspx
        Inherits Global.EMR_Gynaecology
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared across every instance in the application domain, so the resource read and
        ''' dependency wrapping in the constructor run for the first instance and later instances
        ''' reuse their results.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Markup string resource from which every CreateResourceBasedLiteralControl call takes a
        ''' slice by offset and length, once FrameworkInitialize has registered it with
        ''' SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the two files this page depends on, filled once in the constructor and
        ''' handed to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set first in the constructor so that anything later in construction or
            ' initialization that resolves paths against this page sees its app-relative location.
            Me.AppRelativeVirtualPath = "~/EMR/Gynaecology.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) gives an upper bound of 1, that is two elements, one for
                ' each file assigned below.
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/Gynaecology.aspx"
                dependencies(1) = "~/EMR/Gynaecology.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields are assigned, so a later instance
                ' that skips this block finds them filled.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and applies to the current request; 30000000
            ' seconds is roughly 347 days.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off the automatic wiring of handlers by name, such as Page_Load,
        ''' so the base page must attach its handlers with Handles clauses or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the http-equiv Content-Type meta tag declaring UTF-8; the head builder adds it as
        ''' the first child, ahead of the title and stylesheets.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim __ctrl As HtmlMeta = New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The title text is a literal child control added through the parser interface, so the
        ''' rendered title is exactly the string in this literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As HtmlTitle = New HtmlTitle()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Gynaecology"))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Each stylesheet builder creates one link element with a relative href, which the browser
        ''' resolves against the page's URL, so these paths hold only while the page stays in a
        ''' folder that is a sibling of css, CSS and jqueryui.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../CSS/NSStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' The jQuery UI theme link sets rel but no type attribute, unlike the other stylesheet
        ''' links.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Links EMRPatientRecord.css again, this time after the jQuery UI theme, so by the cascade
        ''' rule noted on the head builder its rules follow the theme's rules.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Assembles the head in document order: meta, title, five stylesheet links, then a
        ''' resource slice. The order matters because the CSS cascade lets a later sheet win over an
        ''' earlier one when selectors have equal specificity.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            ' The string passed to HtmlHead is the tag name it renders.
            Dim __ctrl As HtmlHead = New HtmlHead("head")
            Dim metaControl As HtmlMeta = Me.__BuildControl__control3()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(metaControl)
            Dim titleControl As HtmlTitle = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(titleControl)
            Dim styleLink As HtmlLink = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(styleLink)
            Dim patientRecordLink As HtmlLink = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(patientRecordLink)
            Dim nsStyleLink As HtmlLink = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(nsStyleLink)
            Dim jqueryUiLink As HtmlLink = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(jqueryUiLink)
            Dim patientRecordLink2 As HtmlLink = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(patientRecordLink2)
            ' First resource slice, at offset 0 with length 930; the third argument marks the
            ' slice as ASCII-only. Each later slice starts where the previous one ended (930, then
            ' 930+465=1395, then 1395+278=1673, and so on), so adding or removing markup in one
            ' slice shifts every offset after it.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 930, True))
            Return __ctrl
        End Function

        ''' <summary>
        ''' The ScriptManager has to come before the UpdateProgress and UpdatePanel in the form,
        ''' because those controls look it up when they initialize; __BuildControlform1 adds them in
        ''' that order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            ' This is a field inherited from the base page, which lets code there reach the script
            ' manager.
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template body for the progress indicator: a fixed div with the divLoadStatus class,
        ''' built into a new container each time the template is instantiated.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                Working...Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        ''' <summary>
        ''' No AssociatedUpdatePanelID is set, so the indicator appears during an asynchronous
        ''' postback from any update panel on the page; UpdatePanel2 is the only one built here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            Me.updateProgress1 = __ctrl
            ' CompiledTemplateBuilder holds the delegate and calls __BuildControl__control10 only
            ' when the UpdateProgress instantiates its template.
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "updateProgress1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden input whose value travels with every postback; it sets no value of its own, so
        ''' its content is whatever server or client code puts there.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidOPNKey() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidOPNKey = __ctrl
            ' Setting TemplateControl links the control to this page as the template that created
            ' it.
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOPNKey"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBreast() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtBreast = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtBreast"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            ' The class list and data-templtype are rendered unchanged. data-templtype is the only
            ' attribute that tells these text areas apart besides the ID, so any script
            ' selecting on it depends on these exact strings.
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "BREATEXAM")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            ' maxlength is only a rendered attribute for the browser; nothing on this page trims
            ' or rejects longer posted text.
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Each examination text area follows one pattern: the same class list, width and 3990
        ''' maxlength, with only the ID and data-templtype differing. A new area that keeps the
        ''' class list stays visible to scripts that select on those classes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPerabdomen() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtPerabdomen = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtPerabdomen"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "PERABDOMEN")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Radio pair for one present-or-absent finding. Both buttons set Name to rdoSUIPresent, so
        ''' they form a single group: the browser keeps at most one of them checked, and a postback
        ''' carries one value for the whole group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdoSUIPresent() As HtmlInputRadioButton
            Dim __ctrl As HtmlInputRadioButton = New HtmlInputRadioButton()
            Me.rdoSUIPresent = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            __ctrl.ID = "rdoSUIPresent"
            __ctrl.Name = "rdoSUIPresent"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdoSUIAbsent() As HtmlInputRadioButton
            Dim __ctrl As HtmlInputRadioButton = New HtmlInputRadioButton()
            Me.rdoSUIAbsent = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            __ctrl.ID = "rdoSUIAbsent"
            ' Uses the Present button's group name; with a separate name, both buttons could be
            ' checked at the same time.
            __ctrl.Name = "rdoSUIPresent"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVulva() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtVulva = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtVulva"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "VULVA")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVigina() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtVigina = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtVigina"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "VAGINA")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPerspeculam() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtPerspeculam = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtPerspeculam"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "SPECULUM")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPerViginalExam() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtPerViginalExam = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtPerViginalExam"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "VIGINALEXAM")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtForcines() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtForcines = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtForcines"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "FORCINES")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDiagnosis() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtDiagnosis = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtDiagnosis"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "DIAGNOSIS")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSpecialcomments() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtSpecialcomments = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtSpecialcomments"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "SPCOMMENTS")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAdvice() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtAdvice = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtAdvice"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "ADVICE")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFollowup() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtFollowup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtFollowup"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(__ctrl, IAttributeAccessor).SetAttribute("data-templtype", "FOLLOWUP")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Body-build and diet options are independent checkboxes rather than a radio group, so any
        ''' number of them can be checked together. An unchecked box sends nothing on postback, and
        ''' the framework reads that absence as Checked = False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkWellBuilt() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkWellBuilt = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkWellBuilt"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkUnderWeight() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkUnderWeight = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkUnderWeight"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkOverWeight() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkOverWeight = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkOverWeight"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkObese() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkObese = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkObese"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkMorbidObese() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkMorbidObese = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkMorbidObese"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkDiabeticDiet() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkDiabeticDiet = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkDiabeticDiet"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkIronRich() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkIronRich = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkIronRich"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkHighProtein() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkHighProtein = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkHighProtein"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkRenalDiet() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkRenalDiet = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkRenalDiet"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkHighSodium() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkHighSodium = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkHighSodium"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkLowCholestrol() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkLowCholestrol = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkLowCholestrol"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkLowPurine() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkLowPurine = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkLowPurine"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkPCOS() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkPCOS = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkPCOS"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Save button, styled by the NewButton CSS class and by any stylesheet-theme skin that
        ''' applies to it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim __ctrl As Button = New Button()
            Me.btSave = __ctrl
            __ctrl.TemplateControl = Me
            ' The skin is applied before the properties below are set, so every value set here
            ' overrides the matching skin value.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btSave"
            __ctrl.CssClass = "NewButton"
            __ctrl.Text = "Save [Alt+S]"
            ' The attribute key Style is passed exactly as written, and the embedded CRLF and
            ' indentation become part of the value; CSS treats them as whitespace.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 25px;" & vbCrLf & "                        height: 30PX; width: 100px;")
            ' False renders an input of type button whose onclick calls __doPostBack, instead of a
            ' submit button. As a result, pressing Enter in a field does not submit through it,
            ' and because the button sits inside the update panel, a click becomes an asynchronous
            ' postback.
            __ctrl.UseSubmitBehavior = False
            ' The access key s matches the [Alt+S] shown in the caption; which modifier key
            ' activates it depends on the browser.
            __ctrl.AccessKey = "s"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Content template of UpdatePanel2, which builds the whole examination form in rendered
        ''' order. Controls alternate with markup: short literals inline, longer ones as resource
        ''' slices that continue the offset chain started in the head, from 930 through
        ''' 9129+621=9750. Adding a field means writing its builder, calling it here at its place in
        ''' the order, and splitting the surrounding markup slice so the offsets stay contiguous.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim hidOPNKeyControl As HtmlInputHidden = Me.__BuildControlhidOPNKey()
            __parser.AddParsedSubObject(hidOPNKeyControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(930, 465, True))
            Dim breastControl As HtmlTextArea = Me.__BuildControltxtBreast()
            __parser.AddParsedSubObject(breastControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1395, 278, True))
            Dim perabdomenControl As HtmlTextArea = Me.__BuildControltxtPerabdomen()
            __parser.AddParsedSubObject(perabdomenControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1673, 270, True))
            Dim suiPresentControl As HtmlInputRadioButton = Me.__BuildControlrdoSUIPresent()
            __parser.AddParsedSubObject(suiPresentControl)
            ' The label's for attribute is literal text naming the rendered id, so renaming
            ' rdoSUIPresent also requires changing this string.
            __parser.AddParsedSubObject(New LiteralControl("<label for=""rdoSUIPresent"">Present</label>" & vbCrLf & "                                "))
            Dim suiAbsentControl As HtmlInputRadioButton = Me.__BuildControlrdoSUIAbsent()
            __parser.AddParsedSubObject(suiAbsentControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1943, 313, True))
            Dim vulvaControl As HtmlTextArea = Me.__BuildControltxtVulva()
            __parser.AddParsedSubObject(vulvaControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2256, 273, True))
            Dim viginaControl As HtmlTextArea = Me.__BuildControltxtVigina()
            __parser.AddParsedSubObject(viginaControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2529, 279, True))
            Dim perspeculamControl As HtmlTextArea = Me.__BuildControltxtPerspeculam()
            __parser.AddParsedSubObject(perspeculamControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2808, 290, True))
            Dim perViginalExamControl As HtmlTextArea = Me.__BuildControltxtPerViginalExam()
            __parser.AddParsedSubObject(perViginalExamControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3098, 275, True))
            Dim forcinesControl As HtmlTextArea = Me.__BuildControltxtForcines()
            __parser.AddParsedSubObject(forcinesControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3373, 276, True))
            Dim diagnosisControl As HtmlTextArea = Me.__BuildControltxtDiagnosis()
            __parser.AddParsedSubObject(diagnosisControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3649, 283, True))
            Dim specialcommentsControl As HtmlTextArea = Me.__BuildControltxtSpecialcomments()
            __parser.AddParsedSubObject(specialcommentsControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3932, 273, True))
            Dim adviceControl As HtmlTextArea = Me.__BuildControltxtAdvice()
            __parser.AddParsedSubObject(adviceControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4205, 276, True))
            Dim followupControl As HtmlTextArea = Me.__BuildControltxtFollowup()
            __parser.AddParsedSubObject(followupControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4481, 510, True))
            Dim wellBuiltControl As HtmlInputCheckBox = Me.__BuildControlchkWellBuilt()
            __parser.AddParsedSubObject(wellBuiltControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4991, 299, True))
            Dim underWeightControl As HtmlInputCheckBox = Me.__BuildControlchkUnderWeight()
            __parser.AddParsedSubObject(underWeightControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5290, 303, True))
            Dim overWeightControl As HtmlInputCheckBox = Me.__BuildControlchkOverWeight()
            __parser.AddParsedSubObject(overWeightControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5593, 301, True))
            Dim obeseControl As HtmlInputCheckBox = Me.__BuildControlchkObese()
            __parser.AddParsedSubObject(obeseControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5894, 290, True))
            Dim morbidObeseControl As HtmlInputCheckBox = Me.__BuildControlchkMorbidObese()
            __parser.AddParsedSubObject(morbidObeseControl)
            ' The slice from 6184 with length 806 (ending at 6990) is the longest one between two
            ' controls; it separates the body-build checkboxes from the diet checkboxes.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6184, 806, True))
            Dim diabeticDietControl As HtmlInputCheckBox = Me.__BuildControlchkDiabeticDiet()
            __parser.AddParsedSubObject(diabeticDietControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6990, 305, True))
            Dim ironRichControl As HtmlInputCheckBox = Me.__BuildControlchkIronRich()
            __parser.AddParsedSubObject(ironRichControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7295, 302, True))
            Dim highProteinControl As HtmlInputCheckBox = Me.__BuildControlchkHighProtein()
            __parser.AddParsedSubObject(highProteinControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7597, 308, True))
            Dim renalDietControl As HtmlInputCheckBox = Me.__BuildControlchkRenalDiet()
            __parser.AddParsedSubObject(renalDietControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7905, 299, True))
            Dim highSodiumControl As HtmlInputCheckBox = Me.__BuildControlchkHighSodium()
            __parser.AddParsedSubObject(highSodiumControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8204, 301, True))
            Dim lowCholestrolControl As HtmlInputCheckBox = Me.__BuildControlchkLowCholestrol()
            __parser.AddParsedSubObject(lowCholestrolControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8505, 320, True))
            Dim lowPurineControl As HtmlInputCheckBox = Me.__BuildControlchkLowPurine()
            __parser.AddParsedSubObject(lowPurineControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8825, 304, True))
            Dim pcosControl As HtmlInputCheckBox = Me.__BuildControlchkPCOS()
            __parser.AddParsedSubObject(pcosControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9129, 621, True))
            Dim saveButton As Button = Me.__BuildControlbtSave()
            __parser.AddParsedSubObject(saveButton)
            ' This closing div balances a div opened in an earlier resource slice, so the slices
            ' and these literals have to be edited together.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Every input, from the hidden key to the Save button, is inside this panel, so an
        ''' asynchronous postback re-renders only this region while the browser still posts every
        ''' form field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel2 = __ctrl
            ' The builders that assign the input fields run only when the panel instantiates this
            ' template, not when __BuildControlform1 creates the panel.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            __ctrl.ID = "UpdatePanel2"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The form builder fixes the order ScriptManager, UpdateProgress, resource slice,
        ''' UpdatePanel; the slice at 9750 with length 346 ends at 10096, which is the last offset
        ''' used in the resource.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm = New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerControl As ScriptManager = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(scriptManagerControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim updateProgressControl As UpdateProgress = Me.__BuildControlupdateProgress1()
            __parser.AddParsedSubObject(updateProgressControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9750, 346, True))
            Dim updatePanelControl As UpdatePanel = Me.__BuildControlUpdatePanel2()
            __parser.AddParsedSubObject(updatePanelControl)
            ' This closing div pairs with markup opened in an earlier resource slice.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Root builder. It calls InitializeCulture first, so any culture the base page sets is
        ''' already in effect while child controls are created, and then adds the doctype, head,
        ''' body and form in document order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_gynaecology_aspx)
            Me.InitializeCulture()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            Dim headControl As HtmlHead = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(headControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim formControl As HtmlForm = Me.__BuildControlform1()
            __parser.AddParsedSubObject(formControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here: the resource pointer has to be set before __BuildControlTree,
        ''' because every resource-based literal reads from it. Dependencies and input validation
        ''' are set up after the tree exists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Registers the .aspx and .aspx.vb files collected in the constructor, so the
            ' framework tracks changes to both.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation: Form, QueryString and Cookies values are checked the
            ' first time they are read, and input that looks like markup, such as a '<' followed
            ' by a letter, raises HttpRequestValidationException instead of returning a value.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' A fixed value that identifies this page type to the framework, which mixes it into view
        ''' state checks; changing it makes view state posted from earlier renders fail validation
        ''' when view state MAC is on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2016989432
        End Function

        ''' <summary>
        ''' Passes the request unchanged to the base page pipeline, which runs the lifecycle events
        ''' and postback handling.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
