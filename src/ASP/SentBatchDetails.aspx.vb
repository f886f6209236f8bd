Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class insurance_sentbatchdetails_aspx
    Inherits PF_PatientFeedBackEntry
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' This page class builds its entire control tree in code. Static markup between the controls
    ''' comes from a shared string resource, read by offset. The three shared fields below are
    ''' filled once and reused by every request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the resource object that the constructor loads once. FrameworkInitialize points each
    ''' new page instance at it, and every offset and length pair passed to WriteUTF8ResourceString
    ''' or CreateResourceBasedLiteralControl is read against this same object. The numbers used on
    ''' this page only make sense together with it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the result of GetWrappedFileDependencies for the two paths listed in the constructor.
    ''' It is typed Object and is never inspected here. It is only handed back unchanged to
    ''' AddWrappedFileDependencies on each request.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' ASP.NET builds a new page object for each request, so this constructor runs per request.
    ''' Only the block guarded by __initialized does one-time work; everything else here repeats on
    ''' every request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The base constructor finishes before any line below runs, so while it runs this page's
        ' AppRelativeVirtualPath is not yet assigned.
        MyBase.New()
        ' This must match the page's real location, because the dependency list and the resolution
        ' of relative paths are based on it.
        Me.AppRelativeVirtualPath = "~/Insurance/SentBatchDetails.aspx"
        ' The shared fields are filled once per application domain by the first instance
        ' constructed. There is no lock, so two simultaneous first requests may both run this
        ' block; each stores the same resource and the same dependency list.
        If Not __initialized Then
            ' Every request reads its static markup from this one object by offset. The resource
            ' and the offsets used throughout this class therefore have to change together, or the
            ' wrong text lands between controls.
            __stringResource = Me.ReadStringResource()
            ' Upper bound 1 gives two entries: the markup file and this code file. They are
            ' attached to the response in FrameworkInitialize.
            Dim dependencies(1) As String
            ' The first dependency is the markup file, at the same path as AppRelativeVirtualPath
            ' above. If the page moves, both strings change together.
            dependencies(0) = "~/Insurance/SentBatchDetails.aspx"
            ' The second dependency is the code file that sits beside the markup file, named by
            ' adding .vb to the markup path.
            dependencies(1) = "~/Insurance/SentBatchDetails.aspx.vb"
            ' The array is local. Only the wrapped result is kept in the shared field, so later
            ' requests reuse it without building the list again.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is set only after both shared fields have been assigned. An instance that
            ' finds it True skips the block and uses the values an earlier instance stored.
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30,000,000 s is about 347 days (30,000,000 / 86,400).
        ' The value is set on every construction, that is, on every request. ASP.NET applies it
        ' only when debug compilation is off.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' False stops ASP.NET from binding handlers by method name, such as Page_Load. A handler runs
    ''' only if it is attached with Handles or AddHandler.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds the title element. Its only child is a literal holding the fixed caption, and the
    ''' head's render delegate draws it as child 0, ahead of every stylesheet link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim ctrl As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        ' The caption is added as a parsed child, so it is written as the element's text when the
        ' title renders.
        parser.AddParsedSubObject(New LiteralControl("Patient Feed Back Entry"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the first stylesheet link, head child 1. All six link builders follow one pattern: a
    ''' new HtmlLink, an Href relative to the page's folder, then rel and, in five of the six, type
    ''' written as plain attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ' All stylesheet paths start with "../" and are relative to ~/Insurance/. Serving the page
        ' from a different folder depth breaks them.
        ctrl.Href = "../css/EMRStyle.css"
        ' SetAttribute through IAttributeAccessor puts the value into the control's attribute
        ' collection. It renders exactly as given, next to the href that the control writes
        ' itself.
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the LaundryStyle.css link. It becomes head child 2 and is drawn by the render
    ''' delegate right after EMRStyle.css.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/LaundryStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the EMRPatientRecord.css link, head child 3.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the jQuery UI theme link, head child 4. It is the only link without a type attribute;
    ''' browsers still treat a rel="stylesheet" link with no type as CSS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the NSStyle.css link, head child 5. It is the last link drawn before the first
    ''' resource block.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/NSStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the StyleForms.css link, head child 6. The render delegate writes it after the first
    ''' resource block rather than with the other links, so whatever that block writes into the head
    ''' comes before this stylesheet in the cascade.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/StyleForms.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the head. The title goes in first, then the six stylesheet links, each added through
    ''' IParserAccessor so it becomes a child in the order added. The delegate set at the end
    ''' replaces the head's normal child rendering with __Render__control2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        ' The string argument is the tag name, so this control renders as a head element.
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Dim titleCtrl As HtmlTitle = __BuildControl__control3()
        Dim styleLink1, styleLink2, styleLink3, styleLink4, styleLink5, styleLink6 As HtmlLink
        ' AddParsedSubObject on the head adds each object to its Controls collection. That
        ' collection is what __Render__control2 later reads by index.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(titleCtrl)
        ' The order of these adds is the order of the links in the head. For rules of equal
        ' specificity, a later stylesheet overrides an earlier one.
        styleLink1 = __BuildControl__control4()
        parser.AddParsedSubObject(styleLink1)
        styleLink2 = __BuildControl__control5()
        parser.AddParsedSubObject(styleLink2)
        styleLink3 = __BuildControl__control6()
        parser.AddParsedSubObject(styleLink3)
        styleLink4 = __BuildControl__control7()
        parser.AddParsedSubObject(styleLink4)
        styleLink5 = __BuildControl__control8()
        parser.AddParsedSubObject(styleLink5)
        styleLink6 = __BuildControl__control9()
        parser.AddParsedSubObject(styleLink6)
        ' Once a render delegate is set, the head's children are drawn only through
        ' __Render__control2, which places static resource text between them. A child added to the
        ' head is not drawn unless that method also renders its index.
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
        ' The head is returned with its delegate already set. __BuildControlTree adds it to the
        ' page between the html literal and the body literal.
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the head renders, with __w as the page's writer and parameterContainer as the head
    ''' itself. It writes, in this exact sequence: the title and the first five links, resource
    ''' text, the StyleForms.css link, more resource text, the encoded BatchNo value, and one last
    ''' resource block.
    ''' </summary>
    Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' These indexes are positions in the head's Controls collection. They are fixed by the
        ' order of the AddParsedSubObject calls in __BuildControl__control2: 0 is the title, 1 to
        ' 5 are the first five stylesheet links, and 6 is the StyleForms.css link. Adding,
        ' removing or reordering a head child shifts them, so the wrong control renders or the
        ' indexer throws ArgumentOutOfRangeException.
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        parameterContainer.Controls(4).RenderControl(__w)
        parameterContainer.Controls(5).RenderControl(__w)
        ' The resource blocks are read back to back. The block at 0 with length 437 ends at 437.
        ' The next, 437 + 6578, ends at 7015. Then 7015 + 8856 ends at 15871, which is where the
        ' first block inside the button panel starts. Every offset and length pair on the page
        ' continues this chain. If one block's length changes, every later offset must move by the
        ' same amount.
        Me.WriteUTF8ResourceString(__w, 0, 437, True)
        ' Index 6 is the StyleForms.css link, drawn here between the first and second resource
        ' blocks.
        parameterContainer.Controls(6).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 437, 6578, True)
        ' Request("BatchNo") checks the query string, then form fields, then cookies, then server
        ' variables, and takes the first match. JavaScriptStringEncode escapes quotes, backslashes
        ' and control characters but adds no surrounding quotes, so the resource text around this
        ' write has to supply them. A missing value is written as an empty string. This read
        ' happens during rendering, after request validation was switched on in
        ' FrameworkInitialize.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("BatchNo")))
        ' The last argument says whether the block is ASCII-only. This block is flagged False,
        ' unlike every other block on the page, so it is written through the UTF-8 decoding path.
        ' It must stay False if the block holds any non-ASCII byte.
        Me.WriteUTF8ResourceString(__w, 7015, 8856, False)
    End Sub

    ''' <summary>
    ''' Builds the page's ScriptManager. It is stored in the page field before its ID is set, and
    ''' the form adds it as its first server control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        ' Assigning the page field lets page code reach the control by name. The other builders
        ' that give a control an ID follow the same pattern.
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Template builder for the progress control. UpdateProgress calls it with the container it
    ''' creates, and it adds one literal holding the message markup, so the message exists only
    ''' inside that container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The message text sits in a div with class divLoadStatus, so its look comes from the
        ' stylesheets linked in the head.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Builds the UpdateProgress that shows the wait message during partial postbacks. Its template
    ''' is a builder rather than a fixed control, so the markup is created when the progress control
    ''' instantiates the template.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        divLoadMessage = ctrl
        ' The progress markup is built by __BuildControl__control10 each time the template is
        ' instantiated.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "Batch #" caption label. The other caption labels in the header table (Label10,
    ''' Label7, Label2, Label5, Label6 and Label1) are built the same way and differ only in ID and
    ''' text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel3() As Label
        Dim ctrl As Label = New Label()
        Label3 = ctrl
        ' The style-sheet skin is applied before ID and Text are set, so the values assigned after
        ' it override the skin's.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ctrl.Text = "Batch #"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the first cell of the header table's first row, 15 percent wide. It wraps Label3 in
    ''' whitespace literals, so the label is the cell's only visible content.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel3()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only text input that shows the batch number. Type, style and class are
    ''' written as plain attributes. The ID is the name page code uses and the name the field posts
    ''' under.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBatchNo() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtBatchNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.ID = "txtBatchNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        ' readonly stops typing, but the value is still posted. On postback, HtmlInputText loads
        ' the posted value back into Value. All the header inputs share tabindex 3, so tabbing
        ' between them follows document order.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the second cell of the first row, which holds txtBatchNo. With the label cell before
    ''' it, it forms one label-and-value pair; the row holds three such pairs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellInput = __BuildControltxtBatchNo()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel10() As Label
        Dim ctrl As Label = New Label()
        Label10 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label10"
        ctrl.Text = "No Of Bills"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the third cell, holding the "No Of Bills" caption. Its leading literal contains a
    ''' non-breaking space, so the label starts one space in from the cell edge.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel10()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the bill-count input. It is the only header input with a fixed pixel size, 60 by 21,
    ''' instead of a 96 percent width, so it does not grow with its column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNoOfBills() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtNoOfBills = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60px; height: 21px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.ID = "txtNoOfBills"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the fourth cell, which holds txtNoOfBills after a non-breaking space in the same
    ''' literal, with no line break in between.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;"))
        cellInput = __BuildControltxtNoOfBills()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the caption label for the insurance company value, shown in the fifth column of the
    ''' first row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel7() As Label
        Dim ctrl As Label = New Label()
        Label7 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label7"
        ctrl.Text = "Insurance company"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel7()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the insurance company input. Like the other header inputs it is read-only, so its
    ''' content is set by the server or by script, not typed by the user.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtInsurance() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtInsurance = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.ID = "txtInsurance"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellInput = __BuildControltxtInsurance()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the first row's cell collection in display order: Batch # label, batch number, No Of
    ''' Bills label, bill count, Insurance company label, insurance input. Cells render in the order
    ''' they are added here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control14()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control16()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control17()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control18()
        __ctrl.Add(cell5)
        ' In the first row, cells one to five are each 15% wide, which totals 75%. This sixth cell
        ' has no width and takes the remaining 25%.
        Dim cell6 As HtmlTableCell = __BuildControl__control19()
        __ctrl.Add(cell6)
    End Sub

    ''' <summary>
    ''' Creates an empty row and lets __BuildControl__control13 fill its Cells collection in place.
    ''' The second and third rows are built the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        __BuildControl__control13(ctrl.Cells)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the caption label for the start of the bill date range.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Label
        Dim ctrl As Label = New Label()
        Label2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Bills From"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the first cell of the second row. The cells of rows two and three carry class style1
    ''' instead of an inline width, so their widths follow the first row's columns unless that class
    ''' sets its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel2()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only input for the start of the bill date range. It is a plain text input,
    ''' so whatever is placed in it posts back as an unparsed string.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtFromDate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.ID = "txtFromDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the cell holding txtFromDate, wrapped in whitespace literals like the other value
    ''' cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellInput = __BuildControltxtFromDate()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the caption label for the end of the bill date range.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel5() As Label
        Dim ctrl As Label = New Label()
        Label5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label5"
        ctrl.Text = "Bills To"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "Bills To" caption cell in the third column. Like every caption cell after the
    ''' first column, it starts with a non-breaking space.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel5()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only input for the end of the bill date range, in the same way as
    ''' txtFromDate.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtToDate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.ID = "txtToDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cellInput = __BuildControltxtToDate()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the TPA Name caption label for the fifth column of the second row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel6() As Label
        Dim ctrl As Label = New Label()
        Label6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label6"
        ctrl.Text = "TPA Name"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel6()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the TPA input. Its attributes are set in a different order from the other header
    ''' inputs, with class last. It still ends up with the same type, readonly, tabindex and class;
    ''' only its width style has a trailing semicolon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTPA() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtTPA = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
        ctrl.ID = "txtTPA"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the last cell of the second row. As in __BuildControl__control17, the input follows a
    ''' non-breaking space in the same literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;"))
        cellInput = __BuildControltxtTPA()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the second row: Bills From and its input, Bills To and its input, TPA Name and its
    ''' input, all in style1 cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control22()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control23()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control24()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control25()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control26()
        __ctrl.Add(cell5)
        Dim cell6 As HtmlTableCell = __BuildControl__control27()
        __ctrl.Add(cell6)
    End Sub

    ''' <summary>
    ''' Builds the second header row, using the same pattern as the first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        __BuildControl__control21(ctrl.Cells)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds one of four empty cells at the start of the third row. Each holds only whitespace, so
    ''' it renders as an empty td that still takes up a column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   " & vbCrLf & "                                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   " & vbCrLf & "                                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   " & vbCrLf & "                                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Customer caption label for the fifth column of the third row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As Label = New Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Customer"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        cellLabel = __BuildControlLabel1()
        parser.AddParsedSubObject(cellLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only customer name input. It shares its cell with the hidden hdn_customer
    ''' input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomer() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtCustomer = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
        ctrl.ID = "txtCustomer"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden companion of txtCustomer. It has no visible output, and its value posts
    ''' back with the form under the name hdn_customer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_customer() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdn_customer = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_customer"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the last cell of the third row. It holds both the visible customer input and the
    ''' hidden one, so the two sit in the same column and post back together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "style1")
        Dim cellInput As HtmlInputText
        Dim cellHidden As HtmlInputHidden
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;"))
        cellInput = __BuildControltxtCustomer()
        parser.AddParsedSubObject(cellInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                         "))
        cellHidden = __BuildControlhdn_customer()
        parser.AddParsedSubObject(cellHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As HtmlTableCellCollection)
        ' The first four cells of the third row hold only whitespace. This pushes Customer into
        ' the last two columns, under TPA Name and Insurance company.
        Dim cell1 As HtmlTableCell = __BuildControl__control30()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control31()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control32()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control33()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control34()
        __ctrl.Add(cell5)
        Dim cell6 As HtmlTableCell = __BuildControl__control35()
        __ctrl.Add(cell6)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        __BuildControl__control29(ctrl.Cells)
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the three header rows to the table in display order: batch and insurance, date range
    ''' and TPA, then customer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As HtmlTableRowCollection)
        Dim row1 As HtmlTableRow = __BuildControl__control12()
        __ctrl.Add(row1)
        Dim row2 As HtmlTableRow = __BuildControl__control20()
        __ctrl.Add(row2)
        Dim row3 As HtmlTableRow = __BuildControl__control28()
        __ctrl.Add(row3)
    End Sub

    ''' <summary>
    ''' Builds the header table. Its rows come from __BuildControl__control11, and the form places
    ''' the table right after the resource block at offset 16788.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltblIp() As HtmlTable
        Dim ctrl As HtmlTable = New HtmlTable()
        tblIp = ctrl
        ' For HtmlTable, Width is a string written out as the width attribute, so "100%" stretches
        ' the table to its container.
        ctrl.Width = "100%"
        ctrl.ID = "tblIp"
        __BuildControl__control11(ctrl.Rows)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds val0, the first of six hidden inputs val0 to val5. They start with no value, and on
    ''' postback each one loads its posted value back into Value under the same ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval0() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val0 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval1() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val1 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval2() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val2 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val2"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval3() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val3 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val3"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval4() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val4 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val4"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlval5() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        val5 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "val5"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdnptno. It and the hidden inputs after it follow the same pattern as val0: a hidden
    ''' input with an ID and no starting value, whose Value is restored from the posted form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnptno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnptno = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnptno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnIpNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnIpNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnIpNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnFormSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnFormSlNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnFormSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_custcode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdn_custcode = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_custcode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnFBSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnFBSlNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnFBSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnFbDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnFbDate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnFbDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnType() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnType = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidFolderName() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidFolderName = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFolderName"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdnCheckFileUploaded1. This input and hdnCheckFileUploaded2 set the ID before the
    ''' type attribute, unlike the others; the rendered element is the same either way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnCheckFileUploaded1() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnCheckFileUploaded1 = ctrl
        ctrl.ID = "hdnCheckFileUploaded1"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnCheckFileUploaded2() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnCheckFileUploaded2 = ctrl
        ctrl.ID = "hdnCheckFileUploaded2"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdndecimal, the last hidden input in the run. The form writes the resource block at
    ''' 17562 right after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdndecimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdndecimal = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdndecimal"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
        ' This 30px height is a minimum; rows with taller content grow. Rows, alternating rows and
        ' the header all use the same value, so they line up evenly.
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As PagerSettings)
        __ctrl.FirstPageText = "First"
        __ctrl.LastPageText = "Last"
        __ctrl.NextPageText = "Prev."
        __ctrl.PreviousPageText = "Last"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    ''' <summary>
    ''' Header style for the Sl# column: centered text and the HDRCENTER class, applied to that
    ''' column's cell in the header row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "HDRCENTER"
    End Sub

    ''' <summary>
    ''' Item style for the Sl# data cells. They are centered, and the empty CssClass adds no class
    ''' of its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = ""
        ' In a table, a 5-pixel width acts as a minimum: the browser widens the column to fit the
        ' serial numbers.
        __ctrl.Width = New Unit(5.0R, UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Builds the Sl# column, bound to SLNO. BoundField's HtmlEncode defaults to True, so this and
    ''' the other bound columns HTML-encode each value before writing it into its cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "SLNO"
        field.HeaderText = "Sl#"
        __BuildControl__control43(field.HeaderStyle)
        __BuildControl__control44(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Header style for the Module column. The same two settings, left alignment and HDRLEFT, recur
    ''' in the header builder of most of the left-aligned columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Module column, bound to the Module field, with left-aligned header and cells like
    ''' most columns in this grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Module"
        field.HeaderText = "Module"
        __BuildControl__control46(field.HeaderStyle)
        __BuildControl__control47(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Patient ID column, bound to PTNO.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "PTNO"
        field.HeaderText = "Patient ID"
        __BuildControl__control49(field.HeaderStyle)
        __BuildControl__control50(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        ' Three space-separated classes, HDRLEFT, wrap and LongNames, all apply to the Patient
        ' Name header cell.
        __ctrl.CssClass = "HDRLEFT wrap LongNames"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "LongNames"
    End Sub

    ''' <summary>
    ''' Builds the Patient Name column. Its header and cells both carry the LongNames class, which
    ''' the Insurance Company, TPA and Customer columns share.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "PATIENTNAME"
        field.HeaderText = "Patient Name"
        __BuildControl__control52(field.HeaderStyle)
        __BuildControl__control53(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control56(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Bill # column, bound to OPNO, with left-aligned header and cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "OPNO"
        field.HeaderText = "Bill #"
        __BuildControl__control55(field.HeaderStyle)
        __BuildControl__control56(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control58(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Bill Date column, bound to OPDATE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "OPDATE"
        field.HeaderText = "Bill Date"
        ' The format applies only when the value is a DateTime or another formattable type; a
        ' string value is shown unchanged. Day first: day 5 of month 3 renders as "05/03/"
        ' followed by the four-digit year.
        field.DataFormatString = "{0:dd/MM/yyyy}"
        __BuildControl__control58(field.HeaderStyle)
        __BuildControl__control59(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT LongNames"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control62(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "LongNames"
    End Sub

    ''' <summary>
    ''' Builds the Insurance Company column, bound to the Insurance field, with LongNames on both
    ''' the header and the cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Insurance"
        field.HeaderText = "Insurance Company"
        __BuildControl__control61(field.HeaderStyle)
        __BuildControl__control62(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control64(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT LongNames"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control65(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "LongNames"
    End Sub

    ''' <summary>
    ''' Builds the TPA column, styled like Insurance Company.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "TPA"
        field.HeaderText = "TPA"
        __BuildControl__control64(field.HeaderStyle)
        __BuildControl__control65(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control67(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT LongNames"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control68(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "LongNames"
    End Sub

    ''' <summary>
    ''' Builds the Customer column, styled like Insurance Company and TPA.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Customer"
        field.HeaderText = "Customer"
        __BuildControl__control67(field.HeaderStyle)
        __BuildControl__control68(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control70(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control71(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Claim # column, bound to INSURANCECLAIM.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "INSURANCECLAIM"
        field.HeaderText = "Claim #"
        __BuildControl__control70(field.HeaderStyle)
        __BuildControl__control71(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control73(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control74(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Visit Date column, bound to VISITDATE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "VISITDATE"
        field.HeaderText = "Visit Date"
        ' Same day-first pattern as Bill Date, and it likewise has no effect on string values.
        field.DataFormatString = "{0:dd/MM/yyyy}"
        __BuildControl__control73(field.HeaderStyle)
        __BuildControl__control74(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control76(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Resubmission Count column, bound to Resub_Count. It is left-aligned like the text
    ''' columns, while the three amount columns after it are right-aligned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Resub_Count"
        field.HeaderText = "Resubmission Count"
        __BuildControl__control76(field.HeaderStyle)
        __BuildControl__control77(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control79(ByVal __ctrl As TableItemStyle)
        ' Header style for the Amount column: right-aligned, with class thRight. Patient Paid and
        ' Credit Amount use the same pair, so each amount header lines up with its right-aligned
        ' values.
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = "thRight"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control80(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Amount column, bound to NETAMOUNT, with right-aligned header and cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As BoundField
        Dim field As BoundField = New BoundField()
        ' There is no DataFormatString on the amount columns. Each value is shown with the default
        ' formatting of its own type under the current culture, so the number of decimals depends
        ' on the data.
        field.DataField = "NETAMOUNT"
        field.HeaderText = "Amount"
        __BuildControl__control79(field.HeaderStyle)
        __BuildControl__control80(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control82(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = "thRight"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control83(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Patient Paid column, bound to RPN_PTPAYABLE and right-aligned like Amount.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "RPN_PTPAYABLE"
        field.HeaderText = "Patient Paid"
        __BuildControl__control82(field.HeaderStyle)
        __BuildControl__control83(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control85(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = "thRight"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control86(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.CssClass = ""
    End Sub

    ''' <summary>
    ''' Builds the Credit Amount column, the last column of the grid, bound to CREDITAMOUNT.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "CREDITAMOUNT"
        field.HeaderText = "Credit Amount"
        __BuildControl__control85(field.HeaderStyle)
        __BuildControl__control86(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Cell indexes in each row follow this order: 0 Sl#, 1 Module, 2 Patient ID, 3 Patient Name, 4
    ''' Bill #, 5 Bill Date, 6 Insurance Company, 7 TPA, 8 Customer, 9 Claim #, 10 Visit Date, 11
    ''' Resubmission Count, 12 Amount, 13 Patient Paid, 14 Credit Amount. Inserting a field shifts
    ''' every index after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As DataControlFieldCollection)
        Dim slNoField As BoundField = __BuildControl__control42()
        __ctrl.Add(slNoField)
        Dim moduleField As BoundField = __BuildControl__control45()
        __ctrl.Add(moduleField)
        Dim ptNoField As BoundField = __BuildControl__control48()
        __ctrl.Add(ptNoField)
        Dim patientNameField As BoundField = __BuildControl__control51()
        __ctrl.Add(patientNameField)
        Dim billNoField As BoundField = __BuildControl__control54()
        __ctrl.Add(billNoField)
        Dim billDateField As BoundField = __BuildControl__control57()
        __ctrl.Add(billDateField)
        Dim insuranceField As BoundField = __BuildControl__control60()
        __ctrl.Add(insuranceField)
        Dim tpaField As BoundField = __BuildControl__control63()
        __ctrl.Add(tpaField)
        Dim customerField As BoundField = __BuildControl__control66()
        __ctrl.Add(customerField)
        Dim claimField As BoundField = __BuildControl__control69()
        __ctrl.Add(claimField)
        Dim visitDateField As BoundField = __BuildControl__control72()
        __ctrl.Add(visitDateField)
        Dim resubCountField As BoundField = __BuildControl__control75()
        __ctrl.Add(resubCountField)
        Dim netAmountField As BoundField = __BuildControl__control78()
        __ctrl.Add(netAmountField)
        Dim patientPaidField As BoundField = __BuildControl__control81()
        __ctrl.Add(patientPaidField)
        Dim creditAmountField As BoundField = __BuildControl__control84()
        __ctrl.Add(creditAmountField)
    End Sub

    ''' <summary>
    ''' Builds grdBatch, the grid that lists the bills. Settings go on in order: skin, ID, inline
    ''' style, grid properties, then the row styles and pager, and finally the fifteen columns.
    ''' Until it is given data and bound, the grid renders nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdBatch() As GridView
        Dim ctrl As GridView = New GridView()
        grdBatch = ctrl
        ' The skin goes first here too, so the explicit grid settings below override it.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdBatch"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit")
        ' With paging off, every row of the bound data renders in one table.
        ctrl.AllowPaging = False
        ' Only the fifteen fields added in __BuildControl__control41 are shown. Every DataField
        ' there must exist in the bound data, or binding throws an HttpException naming the
        ' missing field.
        ctrl.AutoGenerateColumns = False
        ctrl.BorderStyle = BorderStyle.None
        ' CellPadding 10 is written as the table's cellpadding attribute, 10 pixels around each
        ' cell's content.
        ctrl.CellPadding = 10
        ' The class string starts with a space. Browsers split class lists on whitespace, so it
        ' still names the two classes CommonTable and dataTable.
        ctrl.CssClass = " CommonTable dataTable"
        ' GridLines.None draws no rules between cells, so any borders come from the CSS classes.
        ctrl.GridLines = GridLines.None
        ' The grid takes 100 percent of the width of its containing element.
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ' New String(-1) {} has upper bound -1, which means zero elements. No key fields are
        ' named, so rows carry no DataKey values.
        ctrl.DataKeyNames = New String(-1) {}
        ' Each style builder receives the grid's own style object and changes it in place, so
        ' nothing is returned or assigned back.
        __BuildControl__control36(ctrl.RowStyle)
        __BuildControl__control37(ctrl.AlternatingRowStyle)
        __BuildControl__control38(ctrl.HeaderStyle)
        __BuildControl__control39(ctrl.PagerSettings)
        __BuildControl__control40(ctrl.PagerStyle)
        ' The columns are added last, into the grid's Columns collection, in the order set by
        ' __BuildControl__control41.
        __BuildControl__control41(ctrl.Columns)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Sl#"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "IP #/Hospital #"
        ' IPNO is the only named field among the nine declared columns of hdn_grid; the other
        ' eight are given an empty DataField.
        field.DataField = "IPNO"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Patient Name"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "UHID/CCN of Insurance Co"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Bill#"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Bill Date"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Bill Amount"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Patient Paid"
        field.DataField = ""
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control96() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Net Amount"
        field.DataField = ""
        Return field
    End Function

    ''' <summary>
    ''' Adds the nine columns of hdn_grid in display order: Sl#, IP #/Hospital #, Patient Name,
    ''' UHID/CCN of Insurance Co, Bill#, Bill Date, Bill Amount, Patient Paid, Net Amount.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control87(ByVal __ctrl As DataControlFieldCollection)
        Dim slNoField As BoundField = __BuildControl__control88()
        __ctrl.Add(slNoField)
        Dim ipNoField As BoundField = __BuildControl__control89()
        __ctrl.Add(ipNoField)
        Dim patientNameField As BoundField = __BuildControl__control90()
        __ctrl.Add(patientNameField)
        Dim uhidField As BoundField = __BuildControl__control91()
        __ctrl.Add(uhidField)
        Dim billNoField As BoundField = __BuildControl__control92()
        __ctrl.Add(billNoField)
        Dim billDateField As BoundField = __BuildControl__control93()
        __ctrl.Add(billDateField)
        Dim billAmountField As BoundField = __BuildControl__control94()
        __ctrl.Add(billAmountField)
        Dim patientPaidField As BoundField = __BuildControl__control95()
        __ctrl.Add(patientPaidField)
        Dim netAmountField As BoundField = __BuildControl__control96()
        __ctrl.Add(netAmountField)
    End Sub

    ''' <summary>
    ''' Builds hdn_grid, a second GridView that the form places inside a display: none div. Unlike
    ''' grdBatch, it sets no paging, width, CSS class or grid-line settings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_grid() As GridView
        Dim ctrl As GridView = New GridView()
        hdn_grid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hdn_grid"
        ' AutoGenerateColumns is left at its default of True. When this grid is bound, a column
        ' for each data field is added after the nine declared ones.
        __BuildControl__control87(ctrl.Columns)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the total amount label. It has no starting text, so it renders as an empty span until
    ''' its Text is set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbl_totalamt() As Label
        Dim ctrl As Label = New Label()
        lbl_totalamt = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbl_totalamt"
        ' With a static client ID, this renders as id="lbl_totalamt" whatever its container, so
        ' script can find it by that literal id. Another control with the same ID would produce a
        ' duplicate id in the page.
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divLbl_Mode, one of several value divs in the dispatch details. These are div
    ''' elements, not inputs, so their content is output only and is not posted back with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_Mode() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divLbl_Mode = ctrl
        ctrl.ID = "divLbl_Mode"
        ' This div holds only a whitespace literal until the server sets its content. Setting
        ' InnerText or InnerHtml replaces that child.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", " width: 65%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSender() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        txtSender = ctrl
        ctrl.ID = "txtSender"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        Dim parser As IParserAccessor = ctrl
        ' This is a fixed caption for the value shown in divLbl_Courier. It has no server-set
        ' content.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Courier Company" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divLbl_Courier, the value div shown after the Courier Company caption. It starts with
    ''' whitespace only.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_Courier() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divLbl_Courier = ctrl
        ctrl.ID = "divLbl_Courier"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 65%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivConstmentNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divConstmentNo = ctrl
        ctrl.ID = "divConstmentNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        Dim parser As IParserAccessor = ctrl
        ' A fixed caption for the value shown in divLbl_ConstmentNo.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Consignment #" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divLbl_ConstmentNo, the value div for the consignment number. It is 65 percent wide,
    ''' like divLbl_Courier.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_ConstmentNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divLbl_ConstmentNo = ctrl
        ctrl.ID = "divLbl_ConstmentNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 65%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divLbl_Date, 70 percent wide and empty until its content is set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_Date() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divLbl_Date = ctrl
        ctrl.ID = "divLbl_Date"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divLbl_Remarks, the value div for the remark text, with a fixed height and its own
    ''' scroll bar.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_Remarks() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divLbl_Remarks = ctrl
        ctrl.ID = "divLbl_Remarks"
        ' white-space: pre-line keeps the line breaks in the remark text while collapsing runs of
        ' spaces. Text taller than 70px scrolls inside the div.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 70px; overflow: auto; white-space: pre-line; width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtDate, a server TextBox rather than a plain HTML input. The skin is applied first,
    ''' then the Mandatory class and a 72 pixel width, which override the skin's values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDate"
        ctrl.CssClass = "Mandatory"
        ctrl.Width = New Unit(72.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds div_attach1. It is a table cell (td), not a div, and holds the fixed caption
    ''' Attachment.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldiv_attach1() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        div_attach1 = ctrl
        ctrl.ID = "div_attach1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Attachment" & vbCrLf & "                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the View Attachment image. Alt and title carry the same text, so it shows on hover
    ''' and also when the image cannot load.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImgClaim() As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        ImgClaim = ctrl
        ' This path is also relative to the Insurance folder.
        ctrl.Src = "../img/view_attachment.png"
        ctrl.ID = "ImgClaim"
        ctrl.Alt = "View Attachment"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "View Attachment")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 32%; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "viewattach cssBlink")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtRemarks, the editable remarks box: a skinned TextBox in multi-line mode, 90
    ''' percent wide, with the fixed inline height below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRemarks() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtRemarks = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 77px; resize: none;")
        ctrl.MaxLength = 100
        ' MultiLine renders a textarea. The inline height and resize: none keep its size fixed.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds btnSave. Because it is created inside the update panel's template, a click by default
    ''' posts back asynchronously, and only the panel's content is redrawn.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As Button = New Button()
        btnSave = ctrl
        ' Controls built inside the panel template get this page as their TemplateControl, so
        ' relative lookups such as URL resolution use this page.
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; top: 0px; left: 0px; height: 30px;")
        ' AccessKey S matches the "Alt+S" in the caption. The browser decides which modifier keys
        ' trigger it.
        ctrl.AccessKey = "S"
        ctrl.ToolTip = "Click to save "
        ctrl.Text = "Save [Alt+S]"
        ctrl.CssClass = "NewButton"
        ' With UseSubmitBehavior False, the button renders as type "button" and posts through
        ' __doPostBack instead of a native submit. Pressing Enter in a field therefore does not
        ' click it. Using it also makes the page emit the __doPostBack function that the anchors
        ' in this panel call.
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds btnMail, in the same way as btnSave but with no access key or tooltip.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnMail() As Button
        Dim ctrl As Button = New Button()
        btnMail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnMail"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; top: 0px; left: 0px; height: 30px;")
        ctrl.Text = "Send Mail"
        ctrl.CssClass = "NewButton"
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds btnLoadIngredients, which the panel template places after the plain Close button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnLoadIngredients() As Button
        Dim ctrl As Button = New Button()
        btnLoadIngredients = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnLoadIngredients"
        ' Unlike Save and Mail, this button keeps the default submit behavior and renders as a
        ' submit input. display: none only hides it: it is still in the form and posts back if
        ' clicked from script.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; display: none;")
        ctrl.Text = "Load"
        ctrl.CssClass = "NewButton"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdnremoveButn, a hidden input that the panel template places between two resource
    ''' blocks. Because it sits inside the panel, a value the server assigns during a partial
    ''' postback reaches the browser, unlike the hidden inputs outside the panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnremoveButn() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnremoveButn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnremoveButn"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds _a_claim, an anchor whose href does nothing, so a click only runs the onclick
    ''' postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl_a_claim() As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        _a_claim = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "_a_claim"
        ' javascript:void(0) keeps the browser on the page when the anchor is clicked.
        ctrl.HRef = "javascript:void(0);"
        ' The postback target is the literal ID. Neither the form nor UpdatePanel is a naming
        ' container, so the control's UniqueID is plain "_a_claim" and matches this string. If the
        ' ID is renamed or the anchor is moved into a naming container, this string must change
        ' too. The handler also needs __doPostBack to be defined on the page.
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "__doPostBack('_a_claim', '');")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds _a_file, the second postback anchor, placed in the panel right after _a_claim with
    ''' only whitespace between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl_a_file() As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        _a_file = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "_a_file"
        ctrl.HRef = "javascript:void(0);"
        ' Same rule as _a_claim: the string must equal this anchor's UniqueID, or the postback
        ' finds no control to raise the event on.
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "__doPostBack('_a_file', '');")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the content of UpdatePanel1 each time the panel instantiates its template. In order,
    ''' it adds a right-floated div with Save and Send Mail, a plain Close button, the hidden Load
    ''' button, and then three resource blocks with the hidden input and the two anchors between
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control97(ByVal __ctrl As Control)
        Dim saveButton, mailButton, loadButton As Button
        Dim removeHidden As HtmlInputHidden
        Dim claimAnchor, fileAnchor As HtmlAnchor
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div style=""float: right; margin-right: 10px;"">" & vbCrLf & "                    "))
        saveButton = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        mailButton = __BuildControlbtnMail()
        parser.AddParsedSubObject(mailButton)
        ' A plain HTML button with no server counterpart, so clicking it never posts back by
        ' itself. Its accesskey O matches the "Alt+O" in its caption.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input name=""CloseButton"" type=""button"" class=""NewButton""  title=""Click to close"" id=""CloseButton"" accesskey=""O"" value="" Close [Alt+O] """ & vbCrLf & "                        style=""padding: 5px; width: 100px; height:30px;"">" & vbCrLf & "                    "))
        loadButton = __BuildControlbtnLoadIngredients()
        parser.AddParsedSubObject(loadButton)
        ' The panel template reads three resource blocks that continue the chain: 15871 + 283 =
        ' 16154, 16154 + 311 = 16465, and 16465 + 323 = 16788. The form's next block starts at
        ' 16788.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15871, 283, True))
        removeHidden = __BuildControlhdnremoveButn()
        parser.AddParsedSubObject(removeHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16154, 311, True))
        claimAnchor = __BuildControl_a_claim()
        parser.AddParsedSubObject(claimAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        fileAnchor = __BuildControl_a_file()
        parser.AddParsedSubObject(fileAnchor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16465, 323, True))
    End Sub

    ''' <summary>
    ''' Builds UpdatePanel1. UpdateMode and ChildrenAsTriggers keep their defaults, Always and True,
    ''' so postbacks from controls inside the panel are partial, and the panel is refreshed on every
    ''' partial postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        UpdatePanel1 = ctrl
        ' The panel's content is whatever __BuildControl__control97 builds. Controls outside it,
        ' such as the bill grid, the header inputs and the dispatch details, are not redrawn by a
        ' partial postback. Server changes to them during one do not reach the browser.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control97))
        ctrl.ID = "UpdatePanel1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdn_value, the first of the three controls inside hiddendiv.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_value() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdn_value = ctrl
        ctrl.ID = "hdn_value"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Static client ID, so script can find it as "hdn_value"; the same duplicate-id rule
        ' applies.
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllitData() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        litData = ctrl
        ctrl.ID = "litData"
        ' Static client ID "litData". It holds only a whitespace literal until its content is set.
        ctrl.ClientIDMode = ClientIDMode.Static
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hdn_data. It gets no attributes besides its ID, so it renders as a text input with no
    ''' starting value. On postback its posted value is loaded into Value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_data() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        hdn_data = ctrl
        ctrl.ID = "hdn_data"
        ' This is a text input, not a hidden one; it is out of sight only because hiddendiv is
        ' hidden. Its client ID is static: "hdn_data".
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hiddendiv, the last server control in the form. It holds hdn_value, litData and
    ''' hdn_data, with whitespace literals between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddendiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        hiddendiv = ctrl
        ctrl.ID = "hiddendiv"
        ' visibility: hidden keeps the box in the layout, unlike display: none. The inputs inside
        ' it still post back with the form.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "visibility: hidden")
        Dim valueHidden As HtmlInputHidden
        Dim dataDiv As HtmlGenericControl
        Dim dataInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        valueHidden = __BuildControlhdn_value()
        parser.AddParsedSubObject(valueHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        dataDiv = __BuildControllitData()
        parser.AddParsedSubObject(dataDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        dataInput = __BuildControlhdn_data()
        parser.AddParsedSubObject(dataInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the page's server form. Every control outside the head is added here in document
    ''' order, mixing plain literals, resource-based literals and built controls, so the order of
    ''' these calls is the order of the page's markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        Dim scriptCtrl As ScriptManager
        Dim ptNoHidden, ipNoHidden, formSlNoHidden, custCodeHidden, fbSlNoHidden, fbDateHidden, typeHidden, folderNameHidden, fileUploaded1Hidden, fileUploaded2Hidden As HtmlInputHidden
        Dim loadProgress As UpdateProgress
        Dim decimalHidden As HtmlInputHidden
        Dim batchGrid, hiddenGrid As GridView
        Dim totalLabel As Label
        Dim modeDiv, senderDiv, courierDiv, consignmentDiv, consignmentNoDiv, dateDiv As HtmlGenericControl
        Dim ipTable As HtmlTable
        Dim remarksDiv As HtmlGenericControl
        Dim dateText As TextBox
        Dim attachCell As HtmlTableCell
        Dim claimImage As HtmlImage
        Dim remarksText As TextBox
        Dim contentPanel As UpdatePanel
        Dim hiddenDivCtrl As HtmlGenericControl
        Dim val0Hidden, val1Hidden, val2Hidden, val3Hidden, val4Hidden, val5Hidden As HtmlInputHidden
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The ScriptManager is added before every other server control in the form. UpdateProgress
        ' and UpdatePanel look it up during Init and throw if it appears after them.
        scriptCtrl = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptCtrl)
        ' SummaryDiv has a fixed height of 536px with box-sizing: border-box, so its border and
        ' padding come out of that height. The content gets 536 - 2 (1px border top and bottom) -
        ' 6 (3px padding top and bottom) = 528px.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""SummaryDiv"" style=""width: 100%; height: 536px; box-sizing: border-box; margin-top: 36px; border: 1px solid lightgray;padding: 3px;"">" & vbCrLf & "        "))
        ' No AssociatedUpdatePanelID is set, so this progress template appears for any partial
        ' postback on the page, after the default 500 ms delay.
        loadProgress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(loadProgress)
        ' The chain continues: 16788 + 774 = 17562, + 789 = 18351, + 705 = 19056, + 1233 = 20289,
        ' + 327 = 20616, + 934 = 21550, + 274 = 21824, and the last block, + 629, ends at 22453.
        ' Each block starts exactly where the one before it ends.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16788, 774, True))
        ipTable = __BuildControltblIp()
        parser.AddParsedSubObject(ipTable)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                " & vbCrLf & "                "))
        ' The six val inputs are written right after the header table. Their order in the markup
        ' does not matter to the server, which reads each posted value by its control's name.
        val0Hidden = __BuildControlval0()
        parser.AddParsedSubObject(val0Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        val1Hidden = __BuildControlval1()
        parser.AddParsedSubObject(val1Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        val2Hidden = __BuildControlval2()
        parser.AddParsedSubObject(val2Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        val3Hidden = __BuildControlval3()
        parser.AddParsedSubObject(val3Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        val4Hidden = __BuildControlval4()
        parser.AddParsedSubObject(val4Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        val5Hidden = __BuildControlval5()
        parser.AddParsedSubObject(val5Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ptNoHidden = __BuildControlhdnptno()
        parser.AddParsedSubObject(ptNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ipNoHidden = __BuildControlhdnIpNo()
        parser.AddParsedSubObject(ipNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        formSlNoHidden = __BuildControlhdnFormSlNo()
        parser.AddParsedSubObject(formSlNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        custCodeHidden = __BuildControlhdn_custcode()
        parser.AddParsedSubObject(custCodeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        fbSlNoHidden = __BuildControlhdnFBSlNo()
        parser.AddParsedSubObject(fbSlNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        fbDateHidden = __BuildControlhdnFbDate()
        parser.AddParsedSubObject(fbDateHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        typeHidden = __BuildControlhdnType()
        parser.AddParsedSubObject(typeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        folderNameHidden = __BuildControlhidFolderName()
        parser.AddParsedSubObject(folderNameHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        fileUploaded1Hidden = __BuildControlhdnCheckFileUploaded1()
        parser.AddParsedSubObject(fileUploaded1Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        fileUploaded2Hidden = __BuildControlhdnCheckFileUploaded2()
        parser.AddParsedSubObject(fileUploaded2Hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        decimalHidden = __BuildControlhdndecimal()
        parser.AddParsedSubObject(decimalHidden)
        ' The resource block at 17562 follows the last hidden input and comes right before
        ' grdBatch.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17562, 789, True))
        batchGrid = __BuildControlgrdBatch()
        ' The bill grid is added to the form directly, outside UpdatePanel1, so only a full
        ' postback redraws it.
        parser.AddParsedSubObject(batchGrid)
        ' The second grid is placed inside a display: none div. It is rendered into the markup but
        ' never shown.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div style=""display: none"">" & vbCrLf & "                            "))
        hiddenGrid = __BuildControlhdn_grid()
        ' hdn_grid renders inside the hidden div opened by the literal before it. The resource
        ' block at 18351 follows it.
        parser.AddParsedSubObject(hiddenGrid)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18351, 705, True))
        totalLabel = __BuildControllbl_totalamt()
        ' lbl_totalamt sits between the resource blocks at 18351 and 19056.
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19056, 1233, True))
        modeDiv = __BuildControldivLbl_Mode()
        ' The dispatch details are written in caption and value order: divLbl_Mode, the Courier
        ' Company caption, divLbl_Courier, the Consignment # caption and divLbl_ConstmentNo.
        parser.AddParsedSubObject(modeDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
        senderDiv = __BuildControltxtSender()
        parser.AddParsedSubObject(senderDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        courierDiv = __BuildControldivLbl_Courier()
        parser.AddParsedSubObject(courierDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
        consignmentDiv = __BuildControldivConstmentNo()
        parser.AddParsedSubObject(consignmentDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        consignmentNoDiv = __BuildControldivLbl_ConstmentNo()
        parser.AddParsedSubObject(consignmentNoDiv)
        ' The resource block at 20289 separates the consignment number from divLbl_Date.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20289, 327, True))
        dateDiv = __BuildControldivLbl_Date()
        parser.AddParsedSubObject(dateDiv)
        ' This literal writes the Remarks caption as a fixed 58px div, rather than as a server
        ' control like the other captions, and the remarks value div follows it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    <div class=""bedshift_popup_txt1"" style="" width: 58px;"">" & vbCrLf & "                                        Remarks" & vbCrLf & "                                    </div>" & vbCrLf & "                                    "))
        remarksDiv = __BuildControldivLbl_Remarks()
        parser.AddParsedSubObject(remarksDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20616, 934, True))
        dateText = __BuildControltxtDate()
        parser.AddParsedSubObject(dateText)
        ' The literal after txtDate closes a td, and the one after div_attach1 opens a new td for
        ' ImgClaim. div_attach1, itself a td, therefore stands between them in the same row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                             "))
        attachCell = __BuildControldiv_attach1()
        parser.AddParsedSubObject(attachCell)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <td>" & vbCrLf & "                                 "))
        claimImage = __BuildControlImgClaim()
        parser.AddParsedSubObject(claimImage)
        ' The resource block at 21550 comes between the attachment image and txtRemarks.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21550, 274, True))
        remarksText = __BuildControltxtRemarks()
        parser.AddParsedSubObject(remarksText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21824, 629, True))
        contentPanel = __BuildControlUpdatePanel1()
        ' UpdatePanel1 follows the last resource block, so the buttons and anchors in its template
        ' come after all the static form markup.
        parser.AddParsedSubObject(contentPanel)
        ' This literal closes the layout divs after the panel, including SummaryDiv, which the
        ' form opened near its start.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "            " & vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        hiddenDivCtrl = __BuildControlhiddendiv()
        ' hiddendiv comes after SummaryDiv is closed, so its hidden box sits outside the bordered
        ' area.
        parser.AddParsedSubObject(hiddenDivCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the whole page tree in order: the doctype and html literal, the head, the body
    ''' literal, the form, and the closing literal. FrameworkInitialize calls it once per request,
    ''' after the string resource pointer is set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As insurance_sentbatchdetails_aspx)
        ' This runs before any control is created, so a culture set here is already in place for
        ' everything built below.
        Me.InitializeCulture()
        Dim headCtrl As HtmlHead
        Dim formCtrl As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        ' The XHTML 1.0 Transitional doctype puts browsers in standards mode, which governs how
        ' the percentage widths and table layout below are computed.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        ' The head is the page's first server child. Its own render delegate writes its contents.
        headCtrl = __BuildControl__control2()
        parser.AddParsedSubObject(headCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        ' The form sits between the literals that open and close body, so it is the only server
        ' control in the body.
        formCtrl = __BuildControlform1()
        parser.AddParsedSubObject(formCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs early in the page life cycle, before Init. Its steps are ordered: base setup, the
    ''' resource pointer, the control tree that uses it, the file dependencies, then input
    ''' validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base runs first, so whatever it sets up is in place before this page's controls are
        ' created.
        MyBase.FrameworkInitialize()
        ' The resource pointer is set before the tree is built, because the resource-based
        ' literals created in __BuildControlTree refer to it by offset.
        Me.SetStringResourcePointer(__stringResource, 0)
        ' Me is passed as the root, so the doctype, head, body literals and form become the page's
        ' own children.
        Me.__BuildControlTree(Me)
        ' Attaches the two files listed in the constructor as dependencies of this response.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' This turns on validation of form, query string and cookie values as they are read. Any
        ' later read that finds markup-like text raises HttpRequestValidationException. That
        ' includes the BatchNo read during head rendering.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This is a fixed value for this page type and feeds the view-state integrity check.
        ' Changing it makes view state from copies of the page already open in browsers fail
        ' validation on their next postback.
        Return -2075858701
    End Function

    ''' <summary>
    ''' Hands the request to the base handler, which runs the page life cycle: FrameworkInitialize,
    ''' the page events, and rendering of the tree built here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
