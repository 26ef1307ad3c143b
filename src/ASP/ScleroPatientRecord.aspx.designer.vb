Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_scleropatientrecord_aspx
        Inherits Global.EMR_ScleroPatientRecord

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/ScleroPatientRecord.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/EMR/ScleroPatientRecord.aspx"
                dependencies(1) = "~/EMR/ScleroPatientRecord.aspx.vb"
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
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            updateProgress1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            ctrl.ID = "updateProgress1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatient() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtPatient = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatient"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:40%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtPatientName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAgeGender() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtAgeGender = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            ctrl.ID = "txtAgeGender"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMobileNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtMobileNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            ctrl.ID = "txtMobileNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtAddress = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            ctrl.ID = "txtAddress"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtWeight() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtWeight = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtWeight"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter Weight")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 37%;")
            ctrl.MaxLength = 7
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHeight() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtHeight = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtHeight"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter Height")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 37%;")
            ctrl.MaxLength = 7
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBMI() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtBMI = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBMI"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 37%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOccupation() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtOccupation = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtOccupation"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter Occupation")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            ctrl.MaxLength = 100
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOPDate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtOPDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtOPDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter OP Date")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDOA() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtDOA = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDOA"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter Date of Admission")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDOD() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtDOD = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDOD"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Enter Date of Discharge")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "DM"
            item.Text = "DM"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "HT"
            item.Text = "HT"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "IHD"
            item.Text = "IHD"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "CVA"
            item.Text = "CVA"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "CLD"
            item.Text = "CLD"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "CRD"
            item.Text = "CRD"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "AST"
            item.Text = "Asthma"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "ALR"
            item.Text = "Allergy to drugs"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "OTH"
            item.Text = "Others"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control5()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control6()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control7()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control8()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control9()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control10()
            __ctrl.Add(item6)
            Dim item7 As ListItem = __BuildControl__control11()
            __ctrl.Add(item7)
            Dim item8 As ListItem = __BuildControl__control12()
            __ctrl.Add(item8)
            Dim item9 As ListItem = __BuildControl__control13()
            __ctrl.Add(item9)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkHistory() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkHistory = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkHistory"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LLP"
            item.Text = "Leg Pain"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LBL"
            item.Text = "Bleeding"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LOED"
            item.Text = "LL oedema"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LITC"
            item.Text = "Itching"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LPIG"
            item.Text = "Pigmentation"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LULC"
            item.Text = "Ulceration"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LCEL"
            item.Text = "Celluttis"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control15()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control16()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control17()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control18()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control19()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control20()
            __ctrl.Add(item6)
            Dim item7 As ListItem = __BuildControl__control21()
            __ctrl.Add(item7)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkLeftComplaints() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkLeftComplaints = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkLeftComplaints"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            __BuildControl__control14(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RLP"
            item.Text = "Leg Pain"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RBL"
            item.Text = "Bleeding"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "ROED"
            item.Text = "LL oedema"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RITC"
            item.Text = "Itching"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RPIG"
            item.Text = "Pigmentation"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RULC"
            item.Text = "Ulceration"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RCEL"
            item.Text = "Celluttis"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control23()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control24()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control25()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control26()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control27()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control28()
            __ctrl.Add(item6)
            Dim item7 As ListItem = __BuildControl__control29()
            __ctrl.Add(item7)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRightComplaints() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkRightComplaints = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRightComplaints"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            __BuildControl__control22(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "Y"
            item.Text = "Yes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "N"
            item.Selected = True
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control31()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control32()
            __ctrl.Add(item2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrbtlGenBack() As RadioButtonList
            Dim ctrl As RadioButtonList = New RadioButtonList()
            rbtlGenBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.ID = "rbtlGenBack"
            __BuildControl__control30(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "FR"
            item.Text = "Father"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "MR"
            item.Text = "Mother"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "BR"
            item.Text = "Brother"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "SR"
            item.Text = "Sister"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "SN"
            item.Text = "Son"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "DA"
            item.Text = "Daughter"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control34()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control35()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control36()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control37()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control38()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control39()
            __ctrl.Add(item6)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkGenBack() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkGenBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkGenBack"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory classGenBack"
            ctrl.Enabled = False
            __BuildControl__control33(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLtCEAP() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtLtCEAP = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtLtCEAP"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88%;")
            ctrl.MaxLength = 20
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRtCEAP() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtRtCEAP = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRtCEAP"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 45%;")
            ctrl.MaxLength = 20
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBP() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtBP = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBP"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
            ctrl.MaxLength = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RT"
            item.Text = "Routine"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RBS"
            item.Text = "RBS"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "HBA"
            item.Text = "HbA1C"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "HIV"
            item.Text = "HIV"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "BLU"
            item.Text = "Blood Urea"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "SR"
            item.Text = "Serum"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "CRT"
            item.Text = "Creatinine"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LFT"
            item.Text = "LFT"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "HBSA"
            item.Text = "HbsAg"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "VDRL"
            item.Text = "VDRL"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control41()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control42()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control43()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control44()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control45()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control46()
            __ctrl.Add(item6)
            Dim item7 As ListItem = __BuildControl__control47()
            __ctrl.Add(item7)
            Dim item8 As ListItem = __BuildControl__control48()
            __ctrl.Add(item8)
            Dim item9 As ListItem = __BuildControl__control49()
            __ctrl.Add(item9)
            Dim item10 As ListItem = __BuildControl__control50()
            __ctrl.Add(item10)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkBlood() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkBlood = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkBlood"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            ctrl.RepeatColumns = 5
            __BuildControl__control40(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkColorDoppler() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkColorDoppler = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkColorDoppler"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLColorDoppler() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtLColorDoppler = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtLColorDoppler"
            ctrl.Disabled = True
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88%;")
            ctrl.MaxLength = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRColorDoppler() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtRColorDoppler = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRColorDoppler"
            ctrl.Disabled = True
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
            ctrl.MaxLength = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtECG() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtECG = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtECG"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
            ctrl.MaxLength = 200
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTherapyOn() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtTherapyOn = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtTherapyOn"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 62%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkLeftLeg() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkLeftLeg = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkLeftLeg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkLeg")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRightLeg() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkRightLeg = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkRightLeg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkLeg")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLProcOn() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtLProcOn = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtLProcOn"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 62%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLProcNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtLProcNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtLProcNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 25%;")
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRProcOn() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtRProcOn = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRProcOn"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 62%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRProcNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtRProcNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRProcNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 25%;")
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "LL"
            item.Text = "Left Leg"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RL"
            item.Text = "Right Leg"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "REL"
            item.Text = "Residual Left"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "RER"
            item.Text = "Residual Right"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control52()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control53()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control54()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control55()
            __ctrl.Add(item4)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkprocedureto() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkprocedureto = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkprocedureto"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            __BuildControl__control51(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRemarks() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtRemarks = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtRemarks"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "950")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkPOL() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkPOL = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkPOL"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkDrug")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSTS() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkSTS = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkSTS"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkDrug")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSkinNeg() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkSkinNeg = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkSkinNeg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkskin")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSkinPos() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkSkinPos = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkSkinPos"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkskin")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkfondoY() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkfondoY = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkfondoY"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkfondo")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkfondoN() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            chkfondoN = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkfondoN"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkfondo")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "IMM"
            item.Text = "Immediate"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "DEL"
            item.Text = "Delayed"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "ALL"
            item.Text = "Allergy"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "HYS"
            item.Text = "HyperSensitivity"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control57()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control58()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control59()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control60()
            __ctrl.Add(item4)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAdverse() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            chkAdverse = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAdverse"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CssClass = "chkHistory"
            __BuildControl__control56(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtConsultations() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtConsultations = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtConsultations"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3500")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtNotes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtNotes"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2800")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPrevSurgeries() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtPrevSurgeries = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPrevSurgeries"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2800")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReferred() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtReferred = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtReferred"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "90")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRGCB() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtRGCB = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRGCB"
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtClass = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtClass"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdate")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 33%;margin-left:37px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1407, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <tr class=""TableData"">" & vbCrLf & "                                    <td align=""center"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control63
            Return literal
        End Function

        Public Sub __DataBind__control63(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItemSlno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control64
            Return hidden
        End Function

        Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidIsRemoved"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control65
            Return hidden
        End Function

        Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(hidden.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            hidden.Value = Convert.ToString(dataItem("IsRemoved"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                       " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control66
            Return literal
        End Function

        Public Sub __DataBind__control66(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(literal.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            literal.SetDataBoundString(0, Convert.ToString(CDate(dataItem("FollowupDate")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDate"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control67
            Return hidden
        End Function

        Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(hidden.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            hidden.Value = Convert.ToString(CDate(dataItem("FollowupDate")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                     <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control68
            Return literal
        End Function

        Public Sub __DataBind__control68(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(literal.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            literal.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(dataItem("Remarks"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidRemarks"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control69
            Return hidden
        End Function

        Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(hidden.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            hidden.Value = Convert.ToString(dataItem("Remarks"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                     <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control70
            Return literal
        End Function

        Public Sub __DataBind__control70(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            item = CType(literal.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            literal.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(dataItem("Investigation"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidInvgst"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control71
            Return hidden
        End Function

        Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(hidden.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            hidden.Value = Convert.ToString(dataItem("Investigation"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As ImageButton
            Dim button As ImageButton = New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/Edit.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer; margin-top: 0px;")
            button.CommandName = "EditItem"
            button.CssClass = "NewButton"
            button.ID = "imgEdit"
            button.ToolTip = "Edit Item"
            AddHandler button.DataBinding, AddressOf __DataBinding__control72
            Return button
        End Function

        Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim button As ImageButton = CType(sender, ImageButton)
            item = CType(button.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            button.CommandArgument = Convert.ToString(dataItem("SlNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As ImageButton
            Dim button As ImageButton = New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/cross_close.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer; margin-top: 0px;")
            button.CommandName = "DeleteItem"
            button.CssClass = "NewButton"
            button.ID = "imgDelete"
            button.ToolTip = "Delete Item"
            AddHandler button.DataBinding, AddressOf __DataBinding__control73
            Return button
        End Function

        Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim button As ImageButton = CType(sender, ImageButton)
            item = CType(button.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            button.CommandArgument = Convert.ToString(dataItem("SlNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As Control)
            Dim slnoLiteral As DataBoundLiteralControl = __BuildControl__control63()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(slnoLiteral)
            Dim slnoHidden As HtmlInputHidden = __BuildControl__control64()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                       "))
            Dim removedHidden As HtmlInputHidden = __BuildControl__control65()
            parser.AddParsedSubObject(removedHidden)
            Dim dateLiteral As DataBoundLiteralControl = __BuildControl__control66()
            parser.AddParsedSubObject(dateLiteral)
            Dim dateHidden As HtmlInputHidden = __BuildControl__control67()
            parser.AddParsedSubObject(dateHidden)
            Dim remarksLiteral As DataBoundLiteralControl = __BuildControl__control68()
            parser.AddParsedSubObject(remarksLiteral)
            Dim remarksHidden As HtmlInputHidden = __BuildControl__control69()
            parser.AddParsedSubObject(remarksHidden)
            Dim investigationLiteral As DataBoundLiteralControl = __BuildControl__control70()
            parser.AddParsedSubObject(investigationLiteral)
            Dim investigationHidden As HtmlInputHidden = __BuildControl__control71()
            parser.AddParsedSubObject(investigationHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                   <td align=""center"">" & vbCrLf & "                                        "))
            Dim editButton As ImageButton = __BuildControl__control72()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  </td>" & vbCrLf & "                                   <td align=""center"">" & vbCrLf & "                                       "))
            Dim deleteButton As ImageButton = __BuildControl__control73()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As HtmlInputText
            Dim box As HtmlInputText = New HtmlInputText()
            box.TemplateControl = Me
            CType(box, IAttributeAccessor).SetAttribute("type", "text")
            box.ID = "txtDate"
            CType(box, IAttributeAccessor).SetAttribute("pasteable", "true")
            CType(box, IAttributeAccessor).SetAttribute("style", "width: 90%")
            box.Value = ""
            CType(box, IAttributeAccessor).SetAttribute("class", "textdate Mandatory")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As HtmlInputText
            Dim box As HtmlInputText = New HtmlInputText()
            box.TemplateControl = Me
            CType(box, IAttributeAccessor).SetAttribute("type", "text")
            box.ID = "txtFollowRemarks"
            CType(box, IAttributeAccessor).SetAttribute("pasteable", "true")
            CType(box, IAttributeAccessor).SetAttribute("style", "width: 98%")
            box.Value = ""
            box.MaxLength = 480
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As HtmlInputText
            Dim box As HtmlInputText = New HtmlInputText()
            box.TemplateControl = Me
            CType(box, IAttributeAccessor).SetAttribute("type", "text")
            box.ID = "txtInvgst"
            CType(box, IAttributeAccessor).SetAttribute("pasteable", "true")
            CType(box, IAttributeAccessor).SetAttribute("style", "width: 98%")
            box.Value = ""
            box.MaxLength = 90
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFootItemSlno"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As ImageButton
            Dim button As ImageButton = New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/OK.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            button.CommandName = "AddRow"
            button.TabIndex = 8
            button.CssClass = "NewButton"
            button.ID = "imgAdd"
            button.ToolTip = "Add Item"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As ImageButton
            Dim button As ImageButton = New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/cross_close.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")
            button.CssClass = "NewButton"
            button.ID = "imgclear"
            button.ToolTip = "Clear Item"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td></td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim dateBox As HtmlInputText = __BuildControl__control75()
            parser.AddParsedSubObject(dateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim remarksBox As HtmlInputText = __BuildControl__control76()
            parser.AddParsedSubObject(remarksBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                     <td>" & vbCrLf & "                                        "))
            Dim investigationBox As HtmlInputText = __BuildControl__control77()
            parser.AddParsedSubObject(investigationBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""center"">" & vbCrLf & "                                        "))
            Dim footSlnoHidden As HtmlInputHidden = __BuildControl__control78()
            parser.AddParsedSubObject(footSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim addButton As ImageButton = __BuildControl__control79()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""center"">" & vbCrLf & "                                        "))
            Dim clearButton As ImageButton = __BuildControl__control80()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </tbody> </table>" & vbCrLf & "                                   " & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptFollowup() As Repeater
            Dim ctrl As Repeater = New Repeater()
            rptFollowup = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control62))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control74))
            ctrl.ID = "rptFollowup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnClear = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNew() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnNew = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnNew"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "New Course"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btSave = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Save[Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrint() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnPrint = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnPrint"
            ctrl.Disabled = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Print"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnClose = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidNewCourse() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidNewCourse = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidNewCourse"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCourseNo() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidCourseNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCourseNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidPatientNo() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidPatientNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPatientNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDoCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidDoCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDoCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnhide() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnhide = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            ctrl.ID = "btnhide"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1407, 1512, True))
            Dim txtPatientControl As HtmlInputText = __BuildControltxtPatient()
            parser.AddParsedSubObject(txtPatientControl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                       <td class=""tblPatientLabel"">Patient Name:</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                   " & vbCrLf & "                                        "))
            Dim txtPatientNameControl As HtmlInputText = __BuildControltxtPatientName()
            parser.AddParsedSubObject(txtPatientNameControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                       <td class=""tblPatientLabel"">Age/Gender</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        " & vbCrLf & "                                        "))
            Dim txtAgeGenderControl As HtmlInputText = __BuildControltxtAgeGender()
            parser.AddParsedSubObject(txtAgeGenderControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2919, 331, True))
            Dim txtMobileNoControl As HtmlInputText = __BuildControltxtMobileNo()
            parser.AddParsedSubObject(txtMobileNoControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3250, 267, True))
            Dim txtAddressControl As HtmlInputText = __BuildControltxtAddress()
            parser.AddParsedSubObject(txtAddressControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3517, 777, True))
            Dim txtWeightControl As HtmlInputText = __BuildControltxtWeight()
            parser.AddParsedSubObject(txtWeightControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                 <td style=""text-align: right;"">Height(cm)</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim txtHeightControl As HtmlInputText = __BuildControltxtHeight()
            parser.AddParsedSubObject(txtHeightControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">BMI ( kg/m<sup>2</sup>)" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim txtBMIControl As HtmlInputText = __BuildControltxtBMI()
            parser.AddParsedSubObject(txtBMIControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4294, 291, True))
            Dim txtOccupationControl As HtmlInputText = __BuildControltxtOccupation()
            parser.AddParsedSubObject(txtOccupationControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                   <td style=""text-align: right;"">O.P Date</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim txtOPDateControl As HtmlInputText = __BuildControltxtOPDate()
            parser.AddParsedSubObject(txtOPDateControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">DOA</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim txtDOAControl As HtmlInputText = __BuildControltxtDOA()
            parser.AddParsedSubObject(txtDOAControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">DOD" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim txtDODControl As HtmlInputText = __BuildControltxtDOD()
            parser.AddParsedSubObject(txtDODControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4585, 285, True))
            Dim chkHistoryControl As CheckBoxList = __BuildControlchkHistory()
            parser.AddParsedSubObject(chkHistoryControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4870, 627, True))
            Dim chkLeftComplaintsControl As CheckBoxList = __BuildControlchkLeftComplaints()
            parser.AddParsedSubObject(chkLeftComplaintsControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5497, 413, True))
            Dim chkRightComplaintsControl As CheckBoxList = __BuildControlchkRightComplaints()
            parser.AddParsedSubObject(chkRightComplaintsControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5910, 458, True))
            Dim rbtlGenBackControl As RadioButtonList = __BuildControlrbtlGenBack()
            parser.AddParsedSubObject(rbtlGenBackControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""4"">" & vbCrLf & "                                    "))
            Dim chkGenBackControl As CheckBoxList = __BuildControlchkGenBack()
            parser.AddParsedSubObject(chkGenBackControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6368, 634, True))
            Dim txtLtCEAPControl As HtmlInputText = __BuildControltxtLtCEAP()
            parser.AddParsedSubObject(txtLtCEAPControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""3"">" & vbCrLf & "                                    <label>Rt.</label>" & vbCrLf & "                                    "))
            Dim txtRtCEAPControl As HtmlInputText = __BuildControltxtRtCEAP()
            parser.AddParsedSubObject(txtRtCEAPControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7002, 556, True))
            Dim txtBPControl As HtmlInputText = __BuildControltxtBP()
            parser.AddParsedSubObject(txtBPControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""tdCaption"">Blood" & vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""3"">" & vbCrLf & "                                    "))
            Dim chkBloodControl As CheckBoxList = __BuildControlchkBlood()
            parser.AddParsedSubObject(chkBloodControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7558, 307, True))
            Dim chkColorDopplerControl As HtmlInputCheckBox = __BuildControlchkColorDoppler()
            parser.AddParsedSubObject(chkColorDopplerControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""2"" >" & vbCrLf & "                                    <label>Lt.</label>" & vbCrLf & "                                    "))
            Dim txtLColorDopplerControl As HtmlInputText = __BuildControltxtLColorDoppler()
            parser.AddParsedSubObject(txtLColorDopplerControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""2"">" & vbCrLf & "                                    <label>Rt.</label>" & vbCrLf & "                                    "))
            Dim txtRColorDopplerControl As HtmlInputText = __BuildControltxtRColorDoppler()
            parser.AddParsedSubObject(txtRColorDopplerControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""tdCaption"">" & vbCrLf & "                                    <label>ECG</label>" & vbCrLf & "                                       "))
            Dim txtECGControl As HtmlInputText = __BuildControltxtECG()
            parser.AddParsedSubObject(txtECGControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7865, 329, True))
            Dim txtTherapyOnControl As HtmlInputText = __BuildControltxtTherapyOn()
            parser.AddParsedSubObject(txtTherapyOnControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                               " & vbCrLf & "                                 <td style=""text-align: center; font-weight: bold;"">Leg</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim chkLeftLegControl As HtmlInputCheckBox = __BuildControlchkLeftLeg()
            parser.AddParsedSubObject(chkLeftLegControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label for=""chkLeftLeg"" style=""font-weight: bold;"">Left</label>" & vbCrLf & "                                    "))
            Dim chkRightLegControl As HtmlInputCheckBox = __BuildControlchkRightLeg()
            parser.AddParsedSubObject(chkRightLegControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8194, 704, True))
            Dim txtLProcOnControl As HtmlInputText = __BuildControltxtLProcOn()
            parser.AddParsedSubObject(txtLProcOnControl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td colspan=""3"">" & vbCrLf & "                                    "))
            Dim txtLProcNoControl As HtmlInputText = __BuildControltxtLProcNo()
            parser.AddParsedSubObject(txtLProcNoControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8898, 272, True))
            Dim txtRProcOnControl As HtmlInputText = __BuildControltxtRProcOn()
            parser.AddParsedSubObject(txtRProcOnControl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td colspan=""3"">" & vbCrLf & "                                    "))
            Dim txtRProcNoControl As HtmlInputText = __BuildControltxtRProcNo()
            parser.AddParsedSubObject(txtRProcNoControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9170, 294, True))
            Dim chkproceduretoControl As CheckBoxList = __BuildControlchkprocedureto()
            parser.AddParsedSubObject(chkproceduretoControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9464, 298, True))
            Dim txtRemarksControl As HtmlTextArea = __BuildControltxtRemarks()
            parser.AddParsedSubObject(txtRemarksControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9762, 283, True))
            Dim chkPOLControl As HtmlInputCheckBox = __BuildControlchkPOL()
            parser.AddParsedSubObject(chkPOLControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label for=""chkPOL"" style=""font-weight: bold;"">POL</label>" & vbCrLf & "                                    "))
            Dim chkSTSControl As HtmlInputCheckBox = __BuildControlchkSTS()
            parser.AddParsedSubObject(chkSTSControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10045, 344, True))
            Dim chkSkinNegControl As HtmlInputCheckBox = __BuildControlchkSkinNeg()
            parser.AddParsedSubObject(chkSkinNegControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label for=""chkSkinNeg"" style=""font-weight: bold;"">-</label>" & vbCrLf & "                                    "))
            Dim chkSkinPosControl As HtmlInputCheckBox = __BuildControlchkSkinPos()
            parser.AddParsedSubObject(chkSkinPosControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10389, 349, True))
            Dim chkfondoYControl As HtmlInputCheckBox = __BuildControlchkfondoY()
            parser.AddParsedSubObject(chkfondoYControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label for=""chkfondoY"" style=""font-weight: bold;"">Yes</label>" & vbCrLf & "                                    "))
            Dim chkfondoNControl As HtmlInputCheckBox = __BuildControlchkfondoN()
            parser.AddParsedSubObject(chkfondoNControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10738, 406, True))
            Dim chkAdverseControl As CheckBoxList = __BuildControlchkAdverse()
            parser.AddParsedSubObject(chkAdverseControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11144, 303, True))
            Dim txtConsultationsControl As HtmlTextArea = __BuildControltxtConsultations()
            parser.AddParsedSubObject(txtConsultationsControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11447, 296, True))
            Dim txtNotesControl As HtmlTextArea = __BuildControltxtNotes()
            parser.AddParsedSubObject(txtNotesControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11743, 320, True))
            Dim txtPrevSurgeriesControl As HtmlTextArea = __BuildControltxtPrevSurgeries()
            parser.AddParsedSubObject(txtPrevSurgeriesControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12063, 336, True))
            Dim txtReferredControl As HtmlTextArea = __BuildControltxtReferred()
            parser.AddParsedSubObject(txtReferredControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12399, 299, True))
            Dim txtRGCBControl As HtmlInputText = __BuildControltxtRGCB()
            parser.AddParsedSubObject(txtRGCBControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12698, 462, True))
            Dim txtClassControl As HtmlInputText = __BuildControltxtClass()
            parser.AddParsedSubObject(txtClassControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13160, 357, True))
            Dim rptFollowupControl As Repeater = __BuildControlrptFollowup()
            parser.AddParsedSubObject(rptFollowupControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                  " & vbCrLf & " <div id=""div1"" class=""LGBorder LGShadow"" style=""width:98%;position: absolute; left: 0px; background-color: #E4E3E3;  padding: 10px; text-align: right; height: 25px; bottom: -1px;"">" & vbCrLf & "      "))
            Dim btnClearControl As HtmlInputButton = __BuildControlbtnClear()
            parser.AddParsedSubObject(btnClearControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "       "))
            Dim btnNewControl As HtmlInputButton = __BuildControlbtnNew()
            parser.AddParsedSubObject(btnNewControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim btSaveControl As HtmlInputButton = __BuildControlbtSave()
            parser.AddParsedSubObject(btSaveControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       "))
            Dim btnPrintControl As HtmlInputButton = __BuildControlbtnPrint()
            parser.AddParsedSubObject(btnPrintControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "         "))
            Dim btnCloseControl As HtmlInputButton = __BuildControlbtnClose()
            parser.AddParsedSubObject(btnCloseControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            Dim hidNewCourseControl As HtmlInputHidden = __BuildControlhidNewCourse()
            parser.AddParsedSubObject(hidNewCourseControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            Dim hidCourseNoControl As HtmlInputHidden = __BuildControlhidCourseNo()
            parser.AddParsedSubObject(hidCourseNoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       "))
            Dim hidPatientNoControl As HtmlInputHidden = __BuildControlhidPatientNo()
            parser.AddParsedSubObject(hidPatientNoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "      "))
            Dim hidDoCodeControl As HtmlInputHidden = __BuildControlhidDoCode()
            parser.AddParsedSubObject(hidDoCodeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       "))
            Dim btnhideControl As HtmlInputButton = __BuildControlbtnhide()
            parser.AddParsedSubObject(btnhideControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13517, 293, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepnl1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            updatepnl1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
            ctrl.ID = "updatepnl1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim managerControl As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(managerControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim progressControl As UpdateProgress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progressControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           <div id=""CallingPage"" style=""display: none; z-index: 20000;"">" & vbCrLf & "            <iframe id=""CallingPageDiv"" style=""width: 700px; height: 600px; border: 0px; display: none; z-index: 200000;""></iframe>" & vbCrLf & "        </div>" & vbCrLf & "          "))
            Dim panelControl As UpdatePanel = __BuildControlupdatepnl1()
            parser.AddParsedSubObject(panelControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     " & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_scleropatientrecord_aspx)
            __ctrl.EnableEventValidation = True
            Me.InitializeCulture()
            Dim formControl As HtmlForm = __BuildControlform1()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(formControl)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 13810, 8311, True)
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitDate"))))
            Me.WriteUTF8ResourceString(__w, 22121, 3183, True)
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallFrom"))))
            Me.WriteUTF8ResourceString(__w, 25304, 2902, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 305710000
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
