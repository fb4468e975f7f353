Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class bloodbank_crossmatchdetails_aspx
        Inherits Global.BloodBank_CrossMatchDetails

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/BloodBank/CrossMatchDetails.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/BloodBank/CrossMatchDetails.aspx"
                dependencies(1) = "~/BloodBank/CrossMatchDetails.aspx.vb"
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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Blood Bank :: Cross Match Details Entry Form"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../Img/favicon.ico"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/StatusMenuCss/StatusMenu.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim title As HtmlTitle = Me.__BuildControl__control2()
            Dim link As HtmlLink
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(title)
            link = Me.__BuildControl__control3()
            parser.AddParsedSubObject(link)
            link = Me.__BuildControl__control4()
            parser.AddParsedSubObject(link)
            link = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link)
            link = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link)
            link = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return ctrl
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 12224, True)
            __w.Write(BTNbillDetails.ClientID)
            Me.WriteUTF8ResourceString(__w, 12224, 556, True)
            __w.Write(BTNbillDetails.ClientID)
            Me.WriteUTF8ResourceString(__w, 12780, 2617, True)
            __w.Write(BTNbillDetails.ClientID)
            Me.WriteUTF8ResourceString(__w, 15397, 3876, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("backto")))
            Me.WriteUTF8ResourceString(__w, 19273, 1137, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("EditVal")))
            Me.WriteUTF8ResourceString(__w, 20410, 14935, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivPatientTitle() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divPatientTitle = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            ctrl.ID = "divPatientTitle"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Cross Match - Status" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPatientID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientID"
            ctrl.Disabled = True
            ctrl.Name = "txtPatientID"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; color: Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidRequestCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidRequestCode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidRequestCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPatientName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientName"
            ctrl.Disabled = True
            ctrl.Name = "txtPatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAge() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtAge = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            ctrl.Disabled = True
            ctrl.Name = "txtAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Age")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width:90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtGender() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtGender = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtGender"
            ctrl.Disabled = True
            ctrl.Name = "txtGender"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Gender")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodGroup() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtBloodGroup = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBloodGroup"
            ctrl.Disabled = True
            ctrl.Name = "txtBloodGroup"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Blood Group")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIPno() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtIPno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIPno"
            ctrl.Disabled = True
            ctrl.Name = "txtIPno"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "IP #")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtWardRoom() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtWardRoom = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtWardRoom"
            ctrl.Disabled = True
            ctrl.Name = "txtWardRoom"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Ward/Room")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; color: Navy;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIndication() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtIndication = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIndication"
            ctrl.Disabled = True
            ctrl.Name = "txtIndication"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Indication")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComponents() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtComponents = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtComponents"
            ctrl.Disabled = True
            ctrl.Name = "txtComponents"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Components")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDoctor() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtDoctor = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDoctor"
            ctrl.Disabled = True
            ctrl.Name = "txtDoctor"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Requested Doctor")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy;width: 90%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRequestedAT() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtRequestedAT = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRequestedAT"
            ctrl.Disabled = True
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtBleedingDate','ddmmyyyy')")
            ctrl.Name = "txtRequestedAT"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Requested AT")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 15%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRequiredAT() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtRequiredAT = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRequiredAT"
            ctrl.Disabled = True
            ctrl.Name = "txtRequiredAT"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Required AT")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtBleedingDate','ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 15%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillDate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtBillDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBillDate"
            ctrl.Name = "txtBillDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bill Date")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtBillDate','ddmmyyyy')")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 80px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtBillNo = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBillNo"
            ctrl.Name = "txtBillNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bill Number")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 7%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
            ctrl.MaxLength = 6
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPNLBleedingInfo() As Panel
            Dim ctrl As Panel = New Panel()
            Me.PNLBleedingInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PNLBleedingInfo"
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <label style=""margin-left: 10px;"">" & vbCrLf & "                                                        Requested Time</label>" & vbCrLf & "                                                    "))
            input = Me.__BuildControltxtRequestedAT()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <label style=""margin-left: 10px;"">" & vbCrLf & "                                                        Requirement Time</label>" & vbCrLf & "                                                    "))
            input = Me.__BuildControltxtRequiredAT()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <label style=""margin-left: 10px;"">" & vbCrLf & "                                                        Bill Date</label>" & vbCrLf & "                                                    "))
            input = Me.__BuildControltxtBillDate()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <label style=""margin-left: 10px;"">" & vbCrLf & "                                                        Bill#</label>" & vbCrLf & "                                                    "))
            input = Me.__BuildControltxtBillNo()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivBillDetails() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivBillDetails = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right; width: 100%; text-align: left;")
            ctrl.ID = "DivBillDetails"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35345, 7347, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                        <tr class=""TableData"" id=""SelectedDonorRow"" style=""height: 30px; cursor: pointer;"">" & vbCrLf & "                                                            <td style=""width: 2%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control11
            Return ctrl
        End Function

        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("SLno").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSLno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control12
            Return ctrl
        End Function

        Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("SLno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBlVol"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BLVOL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td nowrap style=""width: 5%; padding: 5px;"" align=""left"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BagNo").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBagNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BagNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control16
            Return ctrl
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("PintNo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPintNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PintNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td nowrap style=""width: 5%; padding: 5px;"" align=""left"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control18
            Return ctrl
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Component").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidComponent"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Component"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td nowrap style=""width: 3%; padding: 5px;"" align=""left"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
            Return ctrl
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BloodGroupName").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBloodGroupName"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BloodGroupName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control22
            Return ctrl
        End Function

        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("SalineMajor").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSalineMajor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("SalineMajor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control24
            Return ctrl
        End Function

        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("SalineMinor").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSalineMinor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("SalineMinor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control26
            Return ctrl
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BovineMajor").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBovineMajor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control27
            Return ctrl
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BovineMajor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control28
            Return ctrl
        End Function

        Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BovineMinor").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBovineMinor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control29
            Return ctrl
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BovineMinor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control30
            Return ctrl
        End Function

        Public Sub __DataBind__control30(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("CombsMajor").ToString().Trim(), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCombsMajor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31
            Return ctrl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("CombsMajor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control32
            Return ctrl
        End Function

        Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("CombsMinor"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCombsMinor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
            Return ctrl
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("CombsMinor"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                             <td title='")
            ctrl.SetStaticString(1, "' style=""width: 8%; padding: 5px;"" align=""left"">" & vbCrLf & "                                                                ")
            ctrl.SetStaticString(2, vbCrLf & "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control34
            Return ctrl
        End Function

        Public Sub __DataBind__control34(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlAttributeEncode(System.Convert.ToString(IIf(Len(Container.DataItem("BBCM_CROSSMATCHREMARKS")) > 10, Container.DataItem("BBCM_CROSSMATCHREMARKS"), ""), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(System.Convert.ToString(IIf(Len(Container.DataItem("BBCM_CROSSMATCHREMARKS")) > 10, Left(Container.DataItem("BBCM_CROSSMATCHREMARKS"), 10) & "...", Container.DataItem("BBCM_CROSSMATCHREMARKS")), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control35
            Return ctrl
        End Function

        Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BBCM_CROSSMATCHREMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkIssue"
            ctrl.CssClass = "chkarea"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36
            Return ctrl
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As CheckBox = CType(sender, CheckBox)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(Container.DataItem("Issue").ToString().Trim())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidissuestat"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37
            Return ctrl
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Issue").ToString().Trim(), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ChkPartialIssue"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
            Return ctrl
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As CheckBox = CType(sender, CheckBox)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(Container.DataItem("PIssue").ToString().Trim())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidpartialstatus"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39
            Return ctrl
        End Function

        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PIssue").ToString().Trim(), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtVolume"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 58%; text-align: right;")
            ctrl.MaxLength = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("onblur", "ValidateVolume(this);")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
            Return ctrl
        End Function

        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("BlVol").ToString().Trim(), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSentBackStock"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
            Return ctrl
        End Function

        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As CheckBox = CType(sender, CheckBox)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(Container.DataItem("ReturnStock").ToString().Trim())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkMarkAsUnuseful"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
            Return ctrl
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As CheckBox = CType(sender, CheckBox)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(Container.DataItem("Unuseful").ToString().Trim())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 8%; padding: 5px;"" align=""left"" title='")
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                                                 ")
            ctrl.SetStaticString(2, vbCrLf & "                                                            </td>" & vbCrLf & "                                                          <td style=""text-align:left;width: 10%;"">" & vbCrLf & "                                                                 ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control43
            Return ctrl
        End Function

        Public Sub __DataBind__control43(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(Len(Container.DataItem("Remarks")) > 10, Container.DataItem("Remarks"), ""), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(IIf(Len(Container.DataItem("Remarks")) > 10, Left(Container.DataItem("Remarks"), 10) & "...", Container.DataItem("Remarks")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtNurse"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList")
            ctrl.Name = "txtNurse"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Received By")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Navy; width: 85%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidNurse"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control11()
            Dim hidden As HtmlInputHidden
            Dim check As CheckBox
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control12()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            hidden = Me.__BuildControl__control13()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control14()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control15()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control16()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control17()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control18()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control19()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control20()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control21()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control22()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control23()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control24()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control25()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control26()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control27()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control28()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control29()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control30()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control31()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control32()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control33()
            parser.AddParsedSubObject(hidden)
            literal = Me.__BuildControl__control34()
            parser.AddParsedSubObject(literal)
            hidden = Me.__BuildControl__control35()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                "))
            check = Me.__BuildControl__control36()
            parser.AddParsedSubObject(check)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            hidden = Me.__BuildControl__control37()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                "))
            check = Me.__BuildControl__control38()
            parser.AddParsedSubObject(check)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            hidden = Me.__BuildControl__control39()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 5%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                "))
            input = Me.__BuildControl__control40()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                "))
            check = Me.__BuildControl__control41()
            parser.AddParsedSubObject(check)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; padding: 5px;"" align=""center"">" & vbCrLf & "                                                                "))
            check = Me.__BuildControl__control42()
            parser.AddParsedSubObject(check)
            literal = Me.__BuildControl__control43()
            parser.AddParsedSubObject(literal)
            input = Me.__BuildControl__control44()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            hidden = Me.__BuildControl__control45()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    " & vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </table>" & vbCrLf & "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptBloodBagStock() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.rptBloodBagStock = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9)), ITemplate)
            ctrl.ItemTemplate = CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10)), ITemplate)
            ctrl.FooterTemplate = CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control46)), ITemplate)
            ctrl.ID = "rptBloodBagStock"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As HtmlTableCellCollection)
            Dim cell As HtmlTableCell = Me.__BuildControl__control50()
            __ctrl.Add(cell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            Me.__BuildControl__control49(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As HtmlTableRowCollection)
            Dim row As HtmlTableRow = Me.__BuildControl__control48()
            __ctrl.Add(row)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltblEndRequest() As HtmlTable
            Dim ctrl As HtmlTable = New HtmlTable()
            Me.tblEndRequest = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", " width: 100%;display: none;")
            ctrl.ID = "tblEndRequest"
            Me.__BuildControl__control47(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLBLnodataApproved() As Label
            Dim ctrl As Label = New Label()
            Me.LBLnodataApproved = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "No Cross Matched Bags Added Yet"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold;")
            ctrl.ID = "LBLnodataApproved"
            ctrl.ForeColor = System.Drawing.Color.Red
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPNLinfo() As Panel
            Dim ctrl As Panel = New Panel()
            Me.PNLinfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PNLinfo"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <!--- Here Sub Links or Buttons ----->" & vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkEndRequest() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkEndRequest = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = " End Request"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to end request")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", " vertical-align: middle;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkEndRequest"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegistration() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnRegistration = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegistration"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "S")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to save")
            ctrl.Value = "Save [Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClear() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnRegClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRegClose() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnRegClose = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnRegClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to close")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Close [Alt+O]"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidEditval() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidEditval = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidEditval"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidAdmittedStatus() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidAdmittedStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidAdmittedStatus"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidIPno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidIPno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidIPno"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBTNbillDetails() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BTNbillDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "BTNbillDetails"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 1px; visibility: hidden;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnreqcount() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnreqcount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnreqcount"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnIssuedCount() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnIssuedCount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIssuedCount"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnfetchCnt() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnfetchCnt = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnfetchCnt"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim input As HtmlInputText
            Dim hidden As HtmlInputHidden
            Dim button As HtmlInputButton
            Dim panel As Panel
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42692, 1817, True))
            input = Me.__BuildControltxtPatientID()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hidden = Me.__BuildControlhidRequestCode()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44509, 410, True))
            input = Me.__BuildControltxtPatientName()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44919, 381, True))
            input = Me.__BuildControltxtAge()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45300, 385, True))
            input = Me.__BuildControltxtGender()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45685, 396, True))
            input = Me.__BuildControltxtBloodGroup()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46081, 389, True))
            input = Me.__BuildControltxtIPno()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46470, 690, True))
            input = Me.__BuildControltxtWardRoom()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47160, 388, True))
            input = Me.__BuildControltxtIndication()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47548, 390, True))
            input = Me.__BuildControltxtComponents()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47938, 384, True))
            input = Me.__BuildControltxtDoctor()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48322, 548, True))
            panel = Me.__BuildControlPNLBleedingInfo()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td colspan=""3"">" & vbCrLf & "                                                "))
            Dim billDetails As HtmlGenericControl = Me.__BuildControlDivBillDetails()
            parser.AddParsedSubObject(billDetails)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48870, 3274, True))
            Dim bagStock As Repeater = Me.__BuildControlrptBloodBagStock()
            parser.AddParsedSubObject(bagStock)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </div>" & vbCrLf & "                                                "))
            Dim endRequestTable As HtmlTable = Me.__BuildControltblEndRequest()
            parser.AddParsedSubObject(endRequestTable)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52144, 334, True))
            Dim noDataLabel As Label = Me.__BuildControlLBLnodataApproved()
            parser.AddParsedSubObject(noDataLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52478, 856, True))
            panel = Me.__BuildControlPNLinfo()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""divBottomSave"" style=""bottom: 0px;"">" & vbCrLf & "                    " & vbCrLf & "                        "))
            Dim endRequestCheck As HtmlInputCheckBox = Me.__BuildControlchkEndRequest()
            parser.AddParsedSubObject(endRequestCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <label style="" font-weight: 600; color: #800000; padding-right: 1%;"" for=""chkEndRequest"">End Request</label>" & vbCrLf & vbCrLf & vbCrLf & "                        "))
            button = Me.__BuildControlbtnRegistration()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            button = Me.__BuildControlbtnRegClear()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            button = Me.__BuildControlbtnRegClose()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhidEditval()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhidAdmittedStatus()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhidIPno()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            button = Me.__BuildControlBTNbillDetails()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhdnreqcount()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhdnIssuedCount()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = Me.__BuildControlhdnfetchCnt()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUPDpanel() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UPDpanel = ctrl
            ctrl.ContentTemplate = CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8)), ITemplate)
            ctrl.ID = "UPDpanel"
            TryCast(CObj(ctrl), IAttributeAccessor)?.SetAttribute("style", "width:100%;height:100%; box-sizing:border-box;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseImgUpload() As HtmlInputSubmit
            Dim ctrl As HtmlInputSubmit = New HtmlInputSubmit()
            Me.btnCloseImgUpload = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.ID = "btnCloseImgUpload"
            ctrl.Value = "Back"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; right: 3%; position: absolute; margin-top: 6px")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim updatePanel As UpdatePanel
            Dim closeButton As HtmlInputSubmit
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53334, 357, True))
            updatePanel = Me.__BuildControlUPDpanel()
            parser.AddParsedSubObject(updatePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "                </div>" & vbCrLf & "    "))
            closeButton = Me.__BuildControlbtnCloseImgUpload()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <iframe id=""divPhotoCapture"" style=""padding: 0px 0px 0px 0px; display: none;""></iframe>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As bloodbank_crossmatchdetails_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim patientTitle As HtmlGenericControl
            Dim form As HtmlForm
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53691, 458, True))
            patientTitle = Me.__BuildControldivPatientTitle()
            parser.AddParsedSubObject(patientTitle)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -974078591
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
