Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports Evrilor.General
Imports System.ComponentModel
Imports Echelon.LNS.Plugin.Framework
Imports Echelon.LNS.Interop

''' <summary>
''' Settings page for the display of one device: fills the controls from its node object, writes
''' them back, detects changes, prints and copies them.
''' </summary>
Friend Class ctlThanosDisplay

#Region "MEMBER VARIABLES"
    ''' <summary>
    ''' Raised with this control as sender whenever any setting box changes.
    ''' </summary>
    Public Event ValueChanged As ValueChangedEventHandler
    ''' <summary>
    ''' Handlers for ValueChanged must have this shape. Both places that raise the event pass Me as
    ''' sender and a new, empty EventArgs. A listener therefore learns only that something on this
    ''' page changed, never which box or combo it was.
    ''' </summary>
    Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Exposes the child controls so that callers can walk them.
    ''' </summary>
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            ' Returns the page's own ControlCollection, not a copy. A caller that adds or removes
            ' controls through it changes the children that every method below reads and writes by
            ' field name.
            Return Controls
        End Get
    End Property

    ''' <summary>
    ''' True once the designer has added at least one child.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            ' Counts only direct children. Controls nested inside a child container are not
            ' included, so the result is True as soon as a single top-level child exists.
            Return Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructor and used by TransferValues for LoadFileFlag.
    ''' </summary>
    Dim mfrmMain As CyneTra.frmMain = Nothing
    ''' <summary>
    ''' Reads and writes the same field that the constructor sets. Replacing it changes which form's
    ''' LoadFileFlag TransferValues consults on its next call. Leaving it Nothing makes
    ''' TransferValues throw as soon as one control reads successfully.
    ''' </summary>
    Friend Property MainForm() As CyneTra.frmMain
        Get
            ' Returns the stored form as it is, which may be Nothing if it was never set or was
            ' cleared.
            Return mfrmMain
        End Get
        Set(ByVal Value As CyneTra.frmMain)
            ' Takes effect from the next TransferValues call; nothing already computed is redone.
            mfrmMain = Value
        End Set
    End Property
#End Region

#Region "PUBLIC METHODS/FUNCTIONS"
    ''' <summary>
    ''' Fills every control from the device's node object. PendingValue chooses the unwritten
    ''' pending values over the last values read. A Nothing device leaves the controls untouched.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' Only this method guards against Nothing. ReadValues, WriteValues, PrintValues,
        ' TransferValues and CreateParameterCopyEntries dereference objDevice.NodeObject without a
        ' check.
        If Not objDevice Is Nothing Then
            ' NodeObject is evaluated once here. Every member starting with a dot inside the
            ' block, in both branches, refers to that same object.
            With objDevice.NodeObject
                ' Both branches must pass the same controls and the same trailing numbers. Only
                ' the value source differs.
                If Not (PendingValue) Then
                    ' Read branch: FormattedValue is the last value read from the device. The two
                    ' backlight maximum boxes pass 0, 100 and 80, and the two minimum boxes pass
                    ' 0, 100 and 5. The pending branch must pass the same numbers, or a refresh
                    ' would behave differently depending on which source the caller picks.
                    Call UpdateControl(Me.lblUCPTbacklightMax0, Me.nudUCPTbacklightMax0, .UCPTbacklightMax.Available, .UCPTbacklightMax.FormattedValue, 0, 100, 80, Nothing)
                    ' The second maximum box pairs with UCPTbacklightMax1, while the first pairs
                    ' with UCPTbacklightMax without a suffix. WriteValues, PrintValues,
                    ' TransferValues and the copy entries use the same pairing, so a new box must
                    ' follow it in all of them.
                    Call UpdateControl(Me.lblUCPTbacklightMax1, Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.Available, .UCPTbacklightMax1.FormattedValue, 0, 100, 80, Nothing)
                    ' The minimum boxes follow the same naming: box 0 uses UCPTbacklightMin and
                    ' box 1 uses UCPTbacklightMin1. Both take 5 where the maximum boxes take 80.
                    Call UpdateControl(Me.lblUCPTbacklightMin0, Me.nudUCPTbacklightMin0, .UCPTbacklightMin.Available, .UCPTbacklightMin.FormattedValue, 0, 100, 5, Nothing)
                    Call UpdateControl(Me.lblUCPTbacklightMin1, Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.Available, .UCPTbacklightMin1.FormattedValue, 0, 100, 5, Nothing)
                    ' Display time takes the wider numbers 0, 65535 and 90. The two submenu boxes
                    ' at the end of this branch use the same three numbers.
                    Call UpdateControl(Me.lblUCPTdisplayTime, Me.nudUCPTdisplayTime, .UCPTdisplayTime.Available, .UCPTdisplayTime.FormattedValue, 0, 65535, 90, Nothing)

                    ' Each option is cut out of the same state word with its own mask (1, 2, 4, …
                    ' 32768). The value passed on is 0 or the mask itself, not 0 or 1. With a word
                    ' of 5, the mask 4 gives 4 and the mask 2 gives 0. A mask matches no item of the
                    ' Off (0) / On (1) combo, so the fallback 1 selects On.
                    Call UpdateControl(Me.lblUCPTdisplConfig00, Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 1, 0, 65535, 1, Nothing)
                    ' All sixteen option lines pass the same Available flag and convert the same
                    ' FormattedValue again, so the display word is converted sixteen times per
                    ' refresh. The mask on each line must equal the weight given to the same
                    ' option in WriteValues and TransferValues. Otherwise a value would be written
                    ' into a different bit from the one it was read from.
                    Call UpdateControl(Me.lblUCPTdisplConfig01, Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 2, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig02, Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 4, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig03, Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 8, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig04, Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 16, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig05, Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 32, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig06, Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 64, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig07, Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 128, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig08, Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 256, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig09, Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 512, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0A, Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 1024, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0B, Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 2048, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0C, Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 4096, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0D, Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 8192, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0E, Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 16384, 0, 65535, 1, Nothing)
                    ' The top option uses 32768. With a word of 32769, this line gives 32768 and
                    ' option 00 gives 1, so those two options select On while options 01 to 0E
                    ' receive 0.
                    Call UpdateControl(Me.lblUCPTdisplConfig0F, Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValue) And 32768, 0, 65535, 1, Nothing)

                    ' The time config arrives as comma-separated fields. Each field is prefixed
                    ' with "&H" so that Val reads it as hexadecimal. "1A" becomes 26, which
                    ' matches Hex(26) = "1A" on the writing side. Reading and writing must keep
                    ' the same field order.
                    Call UpdateControl(Me.lblUCPTtimeConfigByte0, Me.cboUCPTtimeConfigByte0Function, _
                            .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    ' The second comma-separated field feeds the second combo. If a field is
                    ' empty, Val("&H") returns 0, so the combo receives 0 rather than an error.
                    ' The time combos pass 0, 0 and 0 as their trailing numbers, unlike the
                    ' numeric boxes.
                    Call UpdateControl(Me.lblUCPTtimeConfigByte1, Me.cboUCPTtimeConfigByte1Function, _
                                    .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValue, 2, ",")), 0, 0, 0, Nothing)
                    ' Only fields 1 to 3 reach a control. Any fourth field in the device string is
                    ' never shown, and the writing methods do not carry the value read back into
                    ' it.
                    Call UpdateControl(Me.lblUCPTtimeConfigByte2, Me.cboUCPTtimeConfigByte2Function, _
                              .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValue, 3, ",")), 0, 0, 0, Nothing)


                    ' Submenu duration uses the same 0, 65535 and 90 as the display time box.
                    Call UpdateControl(Me.lblUCPTshowSubMenuDuration, Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.Available, .UCPTshowSubMenuDuration.FormattedValue, 0, 65535, 90, Nothing)
                    ' The submenu count box also passes 90 as its last number, the same as the two
                    ' duration boxes.
                    Call UpdateControl(Me.lblUCPTnrOfSubMenus, Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.Available, .UCPTnrOfSubMenus.FormattedValue, 0, 65535, 90, Nothing)

                Else
                    ' Pending branch: mirrors the read branch line by line.
                    Call UpdateControl(Me.lblUCPTbacklightMax0, Me.nudUCPTbacklightMax0, .UCPTbacklightMax.Available, .UCPTbacklightMax.FormattedValuePending, 0, 100, 80, Nothing)
                    ' Pending branch: FormattedValuePending holds values that were set but not
                    ' necessarily written, such as those assigned by WriteValues or
                    ' TransferValues. The Available flag is still taken from the same property as
                    ' in the read branch.
                    Call UpdateControl(Me.lblUCPTbacklightMax1, Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.Available, .UCPTbacklightMax1.FormattedValuePending, 0, 100, 80, Nothing)
                    ' The minimum boxes keep 5 as their last number here as well.
                    Call UpdateControl(Me.lblUCPTbacklightMin0, Me.nudUCPTbacklightMin0, .UCPTbacklightMin.Available, .UCPTbacklightMin.FormattedValuePending, 0, 100, 5, Nothing)
                    Call UpdateControl(Me.lblUCPTbacklightMin1, Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.Available, .UCPTbacklightMin1.FormattedValuePending, 0, 100, 5, Nothing)
                    ' Display time keeps 0, 65535 and 90 in this branch too.
                    Call UpdateControl(Me.lblUCPTdisplayTime, Me.nudUCPTdisplayTime, .UCPTdisplayTime.Available, .UCPTdisplayTime.FormattedValuePending, 0, 65535, 90, Nothing)

                    ' Pending branch: the masks must stay in step with the read branch above and
                    ' with the weights used when writing.
                    Call UpdateControl(Me.lblUCPTdisplConfig00, Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 1, 0, 65535, 1, Nothing)
                    ' Only the value source differs from the read branch. Availability never comes
                    ' from a pending value, because Available is the same flag in both branches.
                    Call UpdateControl(Me.lblUCPTdisplConfig01, Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 2, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig02, Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 4, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig03, Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 8, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig04, Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 16, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig05, Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 32, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig06, Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 64, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig07, Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 128, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig08, Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 256, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig09, Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 512, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0A, Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 1024, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0B, Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 2048, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0C, Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 4096, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0D, Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 8192, 0, 65535, 1, Nothing)
                    Call UpdateControl(Me.lblUCPTdisplConfig0E, Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 16384, 0, 65535, 1, Nothing)
                    ' The top option uses the same 32768 mask as the read branch, so a pending
                    ' word of 32769 again selects On for options 00 and 0F.
                    Call UpdateControl(Me.lblUCPTdisplConfig0F, Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.Available, SNVTstate_to_Integer(.UCPTdisplConfig0.FormattedValuePending) And 32768, 0, 65535, 1, Nothing)

                    ' Pending branch: same fields, same hex parsing as the read branch.
                    Call UpdateControl(Me.lblUCPTtimeConfigByte0, Me.cboUCPTtimeConfigByte0Function, _
                           .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    ' Each field is cut from the pending string. A pending string built by
                    ' WriteValues or TransferValues, such as "1A,3,0,0", shows 26, 3 and 0 in the
                    ' three combos, and its fourth field reaches no control.
                    Call UpdateControl(Me.lblUCPTtimeConfigByte1, Me.cboUCPTtimeConfigByte1Function, _
                                    .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValuePending, 2, ",")), 0, 0, 0, Nothing)
                    Call UpdateControl(Me.lblUCPTtimeConfigByte2, Me.cboUCPTtimeConfigByte2Function, _
                              .UCPTtimeConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTtimeConfig.FormattedValuePending, 3, ",")), 0, 0, 0, Nothing)


                    ' The submenu boxes end both branches in the same order and with the same
                    ' numbers.
                    Call UpdateControl(Me.lblUCPTshowSubMenuDuration, Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.Available, .UCPTshowSubMenuDuration.FormattedValuePending, 0, 65535, 90, Nothing)
                    Call UpdateControl(Me.lblUCPTnrOfSubMenus, Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.Available, .UCPTnrOfSubMenus.FormattedValuePending, 0, 65535, 90, Nothing)

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads every property from the device, then refreshes the controls from the values just read.
    ''' objDevice must not be Nothing.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        ' There is no Nothing guard. A Nothing objDevice throws here before any read is attempted.
        With objDevice.NodeObject
            ' The reads run one after another. If one throws, the remaining reads and the refresh
            ' below are skipped, because nothing in this method catches.
            Call .UCPTbacklightMin.ReadValue()
            Call .UCPTbacklightMax.ReadValue()
            Call .UCPTbacklightMin1.ReadValue()
            Call .UCPTbacklightMax1.ReadValue()
            Call .UCPTtimeConfig.ReadValue()
            Call .UCPTdisplayTime.ReadValue()

            ' The display word is read only once, although sixteen combos are later filled from
            ' it.
            Call .UCPTdisplConfig0.ReadValue()
            Call .UCPTshowSubMenuDuration.ReadValue()
            ' Last read. The refresh below runs only after every read has returned.
            Call .UCPTnrOfSubMenus.ReadValue()

            ' False shows the values read rather than any pending ones.
            Call UpdateControls(objDevice, False)
        End With
    End Sub

    ''' <summary>
    ''' Each property is written only if its control reads successfully. WhenChangedOnly and
    ''' WhenCheckedOnly are passed to every write unchanged.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        With objDevice.NodeObject
            ' Each holder starts as Nothing and is used only after ReadControl has returned True
            ' for it. The values that get written therefore come from ReadControl, not from these
            ' starting values.
            Dim valUCPTbacklightMax0 As String = Nothing
            Dim valUCPTbacklightMax1 As String = Nothing
            Dim valUCPTbacklightMin0 As String = Nothing
            Dim valUCPTbacklightMin1 As String = Nothing
            Dim valUCPTdisplayTime As String = Nothing

            ' Byte0 to Byte2 correspond to fields 1 to 3 as UpdateControls reads them. Byte3 has
            ' no combo.
            Dim valUCPTtimeConfigByte0 As String = Nothing
            Dim valUCPTtimeConfigByte1 As String = Nothing
            Dim valUCPTtimeConfigByte2 As String = Nothing
            Dim valUCPTtimeConfigByte3 As String = Nothing

            ' There is one holder per option, numbered 00 to 0F in hexadecimal to match bit
            ' positions 0 to 15 in the display word.
            Dim valUCPTdisplConfig00 As String = Nothing
            Dim valUCPTdisplConfig01 As String = Nothing
            Dim valUCPTdisplConfig02 As String = Nothing
            Dim valUCPTdisplConfig03 As String = Nothing
            Dim valUCPTdisplConfig04 As String = Nothing
            Dim valUCPTdisplConfig05 As String = Nothing
            Dim valUCPTdisplConfig06 As String = Nothing
            Dim valUCPTdisplConfig07 As String = Nothing
            Dim valUCPTdisplConfig08 As String = Nothing
            Dim valUCPTdisplConfig09 As String = Nothing
            Dim valUCPTdisplConfig0A As String = Nothing
            Dim valUCPTdisplConfig0B As String = Nothing
            Dim valUCPTdisplConfig0C As String = Nothing
            Dim valUCPTdisplConfig0D As String = Nothing
            Dim valUCPTdisplConfig0E As String = Nothing
            Dim valUCPTdisplConfig0F As String = Nothing

            ' The submenu holders are filled and written independently of everything above.
            Dim valUCPTshowSubMenuDuration As String = Nothing
            Dim valUCPTnrOfSubMenus As String = Nothing

            ' The pending value is set before WriteValue, because the write sends the pending
            ' value.
            If ReadControl(Me.nudUCPTbacklightMax0, .UCPTbacklightMax.Available, valUCPTbacklightMax0) Then
                .UCPTbacklightMax.FormattedValuePending = valUCPTbacklightMax0
                Call .UCPTbacklightMax.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' Each single-value property is handled on its own. A failed read of one box skips
            ' only that property, and the properties after it are still written.
            If ReadControl(Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.Available, valUCPTbacklightMax1) Then
                .UCPTbacklightMax1.FormattedValuePending = valUCPTbacklightMax1
                Call .UCPTbacklightMax1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' Same steps for the first minimum box: set the pending value, then write it with the
            ' two caller flags.
            If ReadControl(Me.nudUCPTbacklightMin0, .UCPTbacklightMin.Available, valUCPTbacklightMin0) Then
                .UCPTbacklightMin.FormattedValuePending = valUCPTbacklightMin0
                Call .UCPTbacklightMin.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' The second minimum box pairs with UCPTbacklightMin1, as in UpdateControls.
            If ReadControl(Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.Available, valUCPTbacklightMin1) Then
                .UCPTbacklightMin1.FormattedValuePending = valUCPTbacklightMin1
                Call .UCPTbacklightMin1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' Display time follows the same pattern and is independent of the time config below.
            If ReadControl(Me.nudUCPTdisplayTime, .UCPTdisplayTime.Available, valUCPTdisplayTime) Then
                .UCPTdisplayTime.FormattedValuePending = valUCPTdisplayTime
                Call .UCPTdisplayTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' The time config is built from three combos, so all three must read before anything
            ' is assigned. If the first fails, the other two are not even read.
            If ReadControl(Me.cboUCPTtimeConfigByte0Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte0) Then
                If ReadControl(Me.cboUCPTtimeConfigByte1Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte1) Then
                    ' Only after this third check succeeds do all three filled holders contain
                    ' values.
                    If ReadControl(Me.cboUCPTtimeConfigByte2Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte2) Then
                        ' The fields are written back in hex without leading zeros, in the order
                        ' they are read. The fourth field comes from valUCPTtimeConfigByte3, which
                        ' is never assigned here. CInt of a Nothing string is 0, so that field is
                        ' always "0".
                        .UCPTtimeConfig.FormattedValuePending = Hex(CInt(valUCPTtimeConfigByte0)) & "," _
                                                            & Hex(CInt(valUCPTtimeConfigByte1)) & "," _
                                                            & Hex(CInt(valUCPTtimeConfigByte2)) & "," _
                                                            & Hex(CInt(valUCPTtimeConfigByte3))
                        ' For example, combos giving 26, 3 and 0 produce the pending string
                        ' "1A,3,0,0", which UpdateControls reads back as 26, 3 and 0.
                        Call .UCPTtimeConfig.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                    End If
                End If
            End If

            ' All sixteen options live in the one UCPTdisplConfig0 property, so it is written only
            ' when every combo reads successfully. An unread combo leaves its value Nothing, and
            ' CInt(Nothing) is 0, so a partial write would silently clear that option's bit.
            If ReadControl(Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.Available, valUCPTdisplConfig00) Then
                If ReadControl(Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.Available, valUCPTdisplConfig01) Then
                    If ReadControl(Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.Available, valUCPTdisplConfig02) Then
                        If ReadControl(Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.Available, valUCPTdisplConfig03) Then
                            If ReadControl(Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.Available, valUCPTdisplConfig04) Then
                                If ReadControl(Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.Available, valUCPTdisplConfig05) Then
                                    If ReadControl(Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.Available, valUCPTdisplConfig06) Then
                                        If ReadControl(Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.Available, valUCPTdisplConfig07) Then
                                            If ReadControl(Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.Available, valUCPTdisplConfig08) Then
                                                If ReadControl(Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.Available, valUCPTdisplConfig09) Then
                                                    If ReadControl(Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.Available, valUCPTdisplConfig0A) Then
                                                        If ReadControl(Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.Available, valUCPTdisplConfig0B) Then
                                                            If ReadControl(Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.Available, valUCPTdisplConfig0C) Then
                                                                If ReadControl(Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.Available, valUCPTdisplConfig0D) Then
                                                                    If ReadControl(Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.Available, valUCPTdisplConfig0E) Then
                                                                        ' Reaching this check means options 00 to 0E have
                                                                        ' read. Only if 0F also reads are all sixteen
                                                                        ' holders filled.
                                                                        If ReadControl(Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.Available, valUCPTdisplConfig0F) Then
                                                                            ' The sixteen combo values are packed into one word
                                                                            ' by weighting option n with 2^n (1, 2, 4, … 32768),
                                                                            ' giving 0 to 65535. Each combo must yield 0 or 1.
                                                                            ' Any larger value carries into the next option's
                                                                            ' bit. For example, 1 on options 00 and 02 and 0
                                                                            ' elsewhere gives 1*1 + 1*4 = 5.
                                                                            .UCPTdisplConfig0.FormattedValuePending = Integer_to_SNVTstate(CInt(valUCPTdisplConfig00) * 1 _
                                                                            + CInt(valUCPTdisplConfig01) * 2 + CInt(valUCPTdisplConfig02) * 4 + CInt(valUCPTdisplConfig03) * 8 _
                                                                            + CInt(valUCPTdisplConfig04) * 16 + CInt(valUCPTdisplConfig05) * 32 + CInt(valUCPTdisplConfig06) * 64 _
                                                                            + CInt(valUCPTdisplConfig07) * 128 + CInt(valUCPTdisplConfig08) * 256 + CInt(valUCPTdisplConfig09) * 512 _
                                                                            + CInt(valUCPTdisplConfig0A) * 1024 + CInt(valUCPTdisplConfig0B) * 2048 + CInt(valUCPTdisplConfig0C) * 4096 _
                                                                            + CInt(valUCPTdisplConfig0D) * 8192 + CInt(valUCPTdisplConfig0E) * 16384 + CInt(valUCPTdisplConfig0F) * 32768)
                                                                            ' For example, options 00 and 0F at 1 and the rest
                                                                            ' at 0 give 1 + 32768 = 32769, which UpdateControls
                                                                            ' splits back into the masks 1 and 32768. The word
                                                                            ' is written once, after all sixteen values are
                                                                            ' packed.
                                                                            Call .UCPTdisplConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' The submenu duration does not depend on the display word. It is written even when
            ' the display word was skipped.
            If ReadControl(Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.Available, valUCPTshowSubMenuDuration) Then
                .UCPTshowSubMenuDuration.FormattedValuePending = valUCPTshowSubMenuDuration
                Call .UCPTshowSubMenuDuration.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' The submenu count is last. After it, the refresh runs whether or not any write
            ' happened.
            If ReadControl(Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.Available, valUCPTnrOfSubMenus) Then
                .UCPTnrOfSubMenus.FormattedValuePending = valUCPTnrOfSubMenus
                Call .UCPTnrOfSubMenus.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' Refreshes from the read values, not the pending ones, because PendingValue defaults
            ' to False.
            Call UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' Adds one printable entry per readable setting. ReadControl only gates each entry. The
    ''' printed value is taken from the control itself, not from the string it returns.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        ' valRead starts as an empty string here, unlike the Nothing used in the other methods.
        ' Its content is never printed, so the starting value has no effect.
        Dim valRead As String = ""
        ' valDaylight and valTimezone only receive the second and third time check results. The
        ' printed time values come from the combos' Text.
        Dim valDaylight As String = ""
        Dim valTimezone As String = ""

        With objDevice.NodeObject
            ' valRead is reused for every check, because only the success of ReadControl matters
            ' here.
            If ReadControl(Me.nudUCPTbacklightMax0, .UCPTbacklightMax.Available, valRead) Then
                ' Each entry carries five values in this order: device name, page headline,
                ' section heading, the setting's label and the box's Value. Entries are added in
                ' the order of the checks in this method.
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMax0.Text, _
                Me.nudUCPTbacklightMax0.Value))
            End If
            If ReadControl(Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMax1.Text, _
                Me.nudUCPTbacklightMax1.Value))
            End If
            ' The minimum boxes are printed after both maximum boxes, in the same order as
            ' UpdateControls fills them.
            If ReadControl(Me.nudUCPTbacklightMin0, .UCPTbacklightMin.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMin0.Text, _
                Me.nudUCPTbacklightMin0.Value))
            End If
            If ReadControl(Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMin1.Text, _
                Me.nudUCPTbacklightMin1.Value))
            End If
            ' Display time is printed under the LCD heading like the backlight boxes.
            If ReadControl(Me.nudUCPTdisplayTime, .UCPTdisplayTime.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplayTime.Text, _
                Me.nudUCPTdisplayTime.Value))
            End If
            ' The three time combos are printed only together, under the LCD section heading.
            If ReadControl(Me.cboUCPTtimeConfigByte0Function, .UCPTtimeConfig.Available, valRead) Then
                ' The second and third combos are checked only if the first one reads. A failure
                ' at any of the three leaves out all three entries.
                If ReadControl(Me.cboUCPTtimeConfigByte1Function, .UCPTtimeConfig.Available, valDaylight) Then
                    If ReadControl(Me.cboUCPTtimeConfigByte2Function, .UCPTtimeConfig.Available, valTimezone) Then
                        ' The time entries print each combo's Text, the visible item, not the
                        ' numeric value used when writing.
                        objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                        Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte0.Text, _
                        Me.cboUCPTtimeConfigByte0Function.Text))
                        objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                        Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte1.Text, _
                        Me.cboUCPTtimeConfigByte1Function.Text))
                        objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                        Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte2.Text, _
                        Me.cboUCPTtimeConfigByte2Function.Text))
                    End If
                End If
            End If
            ' The submenu entries follow the time entries and also use the LCD heading, so they
            ' print before the display options.
            If ReadControl(Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTshowSubMenuDuration.Text, _
                Me.nudUCPTshowSubMenuDuration.Value))
            End If
            ' The submenu count is the last LCD entry.
            If ReadControl(Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.Available, valRead) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTnrOfSubMenus.Text, _
                Me.nudUCPTnrOfSubMenus.Value))
            End If

            ' The sixteen options are printed only when all of them read, under the display
            ' section heading, in bit order 00 to 0F.
            If ReadControl(Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.Available, valRead) Then
                ' Each check overwrites valRead. Only whether it returns True decides whether the
                ' next check runs.
                If ReadControl(Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.Available, valRead) Then
                    If ReadControl(Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.Available, valRead) Then
                        If ReadControl(Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.Available, valRead) Then
                            If ReadControl(Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.Available, valRead) Then
                                If ReadControl(Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.Available, valRead) Then
                                    If ReadControl(Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.Available, valRead) Then
                                        If ReadControl(Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.Available, valRead) Then
                                            If ReadControl(Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.Available, valRead) Then
                                                If ReadControl(Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.Available, valRead) Then
                                                    If ReadControl(Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.Available, valRead) Then
                                                        If ReadControl(Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.Available, valRead) Then
                                                            If ReadControl(Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.Available, valRead) Then
                                                                If ReadControl(Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.Available, valRead) Then
                                                                    If ReadControl(Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.Available, valRead) Then
                                                                        If ReadControl(Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.Available, valRead) Then
                                                                            ' The sixteen entries use lblDisplaySettings as
                                                                            ' their section, unlike every other entry here,
                                                                            ' which uses lblLCDSettings. Each prints the combo's
                                                                            ' visible Text.
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig00.Text, Me.cboUCPTdisplConfig00.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig01.Text, Me.cboUCPTdisplConfig01.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig02.Text, Me.cboUCPTdisplConfig02.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig03.Text, Me.cboUCPTdisplConfig03.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig04.Text, Me.cboUCPTdisplConfig04.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig05.Text, Me.cboUCPTdisplConfig05.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig06.Text, Me.cboUCPTdisplConfig06.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig07.Text, Me.cboUCPTdisplConfig07.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig08.Text, Me.cboUCPTdisplConfig08.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig09.Text, Me.cboUCPTdisplConfig09.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0A.Text, Me.cboUCPTdisplConfig0A.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0B.Text, Me.cboUCPTdisplConfig0B.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0C.Text, Me.cboUCPTdisplConfig0C.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0D.Text, Me.cboUCPTdisplConfig0D.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0E.Text, Me.cboUCPTdisplConfig0E.Text))
                                                                            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, _
                                                                            Me.lblHeadline.Text, Me.lblDisplaySettings.Text, Me.lblUCPTdisplConfig0F.Text, Me.cboUCPTdisplConfig0F.Text))

                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the control values into pending values without writing to the device, marks changed
    ''' controls, and reports whether any write is needed.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        ' False means that nothing readable differs from the device.
        TransferValues = False
        ' valRead is shared by all single-value properties. Each check overwrites it before it is
        ' assigned as a pending value, so no value carries over from one property to the next.
        Dim valRead As String = Nothing
        ' The three time holders stay separate because all three are needed at once to build one
        ' string.
        Dim valUCPTtimeConfigByte0 As String = Nothing
        Dim valUCPTtimeConfigByte1 As String = Nothing
        Dim valUCPTtimeConfigByte2 As String = Nothing
        ' The fourth time field is fixed at "0" here, matching what WriteValues produces. Both
        ' paths therefore build the same string for the same combo selections.
        Dim valUCPTtimeConfigByte3 As String = "0" 'is reserved so we set it to 0.

        ' There is one holder per display option, packed below exactly as in WriteValues.
        Dim valUCPTdisplConfig00 As String = Nothing
        Dim valUCPTdisplConfig01 As String = Nothing
        Dim valUCPTdisplConfig02 As String = Nothing
        Dim valUCPTdisplConfig03 As String = Nothing
        Dim valUCPTdisplConfig04 As String = Nothing
        Dim valUCPTdisplConfig05 As String = Nothing
        Dim valUCPTdisplConfig06 As String = Nothing
        Dim valUCPTdisplConfig07 As String = Nothing
        Dim valUCPTdisplConfig08 As String = Nothing
        Dim valUCPTdisplConfig09 As String = Nothing
        Dim valUCPTdisplConfig0A As String = Nothing
        Dim valUCPTdisplConfig0B As String = Nothing
        Dim valUCPTdisplConfig0C As String = Nothing
        Dim valUCPTdisplConfig0D As String = Nothing
        Dim valUCPTdisplConfig0E As String = Nothing
        Dim valUCPTdisplConfig0F As String = Nothing

        ' Neither objDevice nor mfrmMain is checked for Nothing here.
        With objDevice.NodeObject
            If ReadControl(Me.nudUCPTbacklightMax0, .UCPTbacklightMax.Available, valRead) Then
                ' While a file is being loaded, the pending value already holds the loaded data
                ' and must not be replaced by what the controls show. The change check and the
                ' marking below still run, so loaded values that differ from the device are
                ' flagged.
                If mfrmMain.LoadFileFlag Then
                Else
                    ' UpdateRequired is read after this assignment, so it reflects the value just
                    ' set. During a file load it reflects the loaded pending value instead.
                    .UCPTbacklightMax.FormattedValuePending = valRead
                End If
                ' There is no early return. Every property is checked so that every changed
                ' control gets marked, and the result is True if any one needs an update.
                If .UCPTbacklightMax.UpdateRequired Then TransferValues = True
                ' MarkControl is passed the flag whether it is True or False, so every readable
                ' box gets a marking call on each transfer.
                MarkControl(Me.nudUCPTbacklightMax0, .UCPTbacklightMax.UpdateRequired)
            End If
            ' Same three steps for the second maximum box: keep the pending value during a load or
            ' copy the box value otherwise, then check and mark.
            If ReadControl(Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTbacklightMax1.FormattedValuePending = valRead
                End If
                If .UCPTbacklightMax1.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTbacklightMax1, .UCPTbacklightMax1.UpdateRequired)
            End If
            ' The minimum boxes repeat the pattern with their own properties, UCPTbacklightMin and
            ' UCPTbacklightMin1.
            If ReadControl(Me.nudUCPTbacklightMin0, .UCPTbacklightMin.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTbacklightMin.FormattedValuePending = valRead
                End If
                If .UCPTbacklightMin.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTbacklightMin0, .UCPTbacklightMin.UpdateRequired)
            End If
            If ReadControl(Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTbacklightMin1.FormattedValuePending = valRead
                End If
                If .UCPTbacklightMin1.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTbacklightMin1, .UCPTbacklightMin1.UpdateRequired)
            End If
            ' Display time follows the same three steps.
            If ReadControl(Me.nudUCPTdisplayTime, .UCPTdisplayTime.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTdisplayTime.FormattedValuePending = valRead
                End If
                If .UCPTdisplayTime.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTdisplayTime, .UCPTdisplayTime.UpdateRequired)
            End If

            ' As in WriteValues, the three time combos must all read. A failure skips the
            ' assignment, the change check and all three marks.
            If ReadControl(Me.cboUCPTtimeConfigByte0Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte0) Then
                If ReadControl(Me.cboUCPTtimeConfigByte1Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte1) Then
                    If ReadControl(Me.cboUCPTtimeConfigByte2Function, .UCPTtimeConfig.Available, valUCPTtimeConfigByte2) Then
                        ' During a load the pending string stays as loaded, including whatever
                        ' fourth field it holds. Only outside a load is the fourth field forced to
                        ' "0".
                        If mfrmMain.LoadFileFlag Then
                        Else
                            ' Built exactly as in WriteValues, so UpdateRequired compares like
                            ' with like.
                            .UCPTtimeConfig.FormattedValuePending = _
                                 Hex(CInt(valUCPTtimeConfigByte0)) & "," _
                                 & Hex(CInt(valUCPTtimeConfigByte1)) & "," _
                                 & Hex(CInt(valUCPTtimeConfigByte2)) & "," _
                                 & Hex(CInt(valUCPTtimeConfigByte3))
                        End If
                        ' One flag covers the whole time config, so all three combos are marked
                        ' together.
                        If .UCPTtimeConfig.UpdateRequired Then TransferValues = True
                        ' For example, if the device string is "1A,3,0,0" and the combos still
                        ' show 26, 3 and 0, the rebuilt pending string is identical to it.
                        MarkControl(Me.cboUCPTtimeConfigByte0Function, .UCPTtimeConfig.UpdateRequired)
                        MarkControl(Me.cboUCPTtimeConfigByte1Function, .UCPTtimeConfig.UpdateRequired)
                        MarkControl(Me.cboUCPTtimeConfigByte2Function, .UCPTtimeConfig.UpdateRequired)
                    End If
                End If
            End If

            ' Same all-or-nothing rule as in WriteValues: the shared display word is rebuilt only
            ' when all sixteen combos read, so no bit is turned into 0 just because its control
            ' was skipped.
            If ReadControl(Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.Available, valUCPTdisplConfig00) Then
                If ReadControl(Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.Available, valUCPTdisplConfig01) Then
                    If ReadControl(Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.Available, valUCPTdisplConfig02) Then
                        If ReadControl(Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.Available, valUCPTdisplConfig03) Then
                            If ReadControl(Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.Available, valUCPTdisplConfig04) Then
                                If ReadControl(Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.Available, valUCPTdisplConfig05) Then
                                    If ReadControl(Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.Available, valUCPTdisplConfig06) Then
                                        If ReadControl(Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.Available, valUCPTdisplConfig07) Then
                                            If ReadControl(Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.Available, valUCPTdisplConfig08) Then
                                                If ReadControl(Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.Available, valUCPTdisplConfig09) Then
                                                    If ReadControl(Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.Available, valUCPTdisplConfig0A) Then
                                                        If ReadControl(Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.Available, valUCPTdisplConfig0B) Then
                                                            If ReadControl(Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.Available, valUCPTdisplConfig0C) Then
                                                                If ReadControl(Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.Available, valUCPTdisplConfig0D) Then
                                                                    If ReadControl(Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.Available, valUCPTdisplConfig0E) Then
                                                                        ' Only past this check are all sixteen holders
                                                                        ' filled.
                                                                        If ReadControl(Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.Available, valUCPTdisplConfig0F) Then
                                                                            ' During a load the packed word is the loaded
                                                                            ' pending value, not one built from the combos.
                                                                            If mfrmMain.LoadFileFlag Then
                                                                            Else
                                                                                ' Same weighting as in WriteValues: option n counts
                                                                                ' 2^n, so every combo must give 0 or 1 for the bits
                                                                                ' to stay apart.
                                                                                .UCPTdisplConfig0.FormattedValuePending = Integer_to_SNVTstate(CInt(valUCPTdisplConfig00) * 1 _
                                                                                + CInt(valUCPTdisplConfig01) * 2 + CInt(valUCPTdisplConfig02) * 4 + CInt(valUCPTdisplConfig03) * 8 _
                                                                                + CInt(valUCPTdisplConfig04) * 16 + CInt(valUCPTdisplConfig05) * 32 + CInt(valUCPTdisplConfig06) * 64 _
                                                                                + CInt(valUCPTdisplConfig07) * 128 + CInt(valUCPTdisplConfig08) * 256 + CInt(valUCPTdisplConfig09) * 512 _
                                                                                + CInt(valUCPTdisplConfig0A) * 1024 + CInt(valUCPTdisplConfig0B) * 2048 + CInt(valUCPTdisplConfig0C) * 4096 _
                                                                                + CInt(valUCPTdisplConfig0D) * 8192 + CInt(valUCPTdisplConfig0E) * 16384 + CInt(valUCPTdisplConfig0F) * 32768)
                                                                            End If
                                                                            ' One flag covers all sixteen options, so a change
                                                                            ' in any one of them marks every display combo.
                                                                            If .UCPTdisplConfig0.UpdateRequired Then TransferValues = True
                                                                            ' The marks follow bit order 00 to 0F, and each
                                                                            ' receives the same flag.
                                                                            MarkControl(Me.cboUCPTdisplConfig00, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig01, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig02, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig03, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig04, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig05, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig06, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig07, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig08, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig09, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0A, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0B, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0C, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0D, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0E, .UCPTdisplConfig0.UpdateRequired)
                                                                            MarkControl(Me.cboUCPTdisplConfig0F, .UCPTdisplConfig0.UpdateRequired)
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' The submenu boxes are handled after the display word and independently of it.
            If ReadControl(Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTshowSubMenuDuration.FormattedValuePending = valRead
                End If
                If .UCPTshowSubMenuDuration.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTshowSubMenuDuration, .UCPTshowSubMenuDuration.UpdateRequired)
            End If

            ' Last property. The result stays True if any earlier check set it, because nothing
            ' resets it to False after the start.
            If ReadControl(Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.Available, valRead) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTnrOfSubMenus.FormattedValuePending = valRead
                End If
                If .UCPTnrOfSubMenus.UpdateRequired Then TransferValues = True
                MarkControl(Me.nudUCPTnrOfSubMenus, .UCPTnrOfSubMenus.UpdateRequired)
            End If

        End With
    End Function
#End Region

#Region "PROTECTED SUB THANOS DISPLAY"
    ''' <summary>
    ''' Adds one container named rootName under parentContainer, holding one copy entry per
    ''' available property. Properties that are not available are left out entirely. Captions
    ''' combine label text, the current control value and the property name in brackets.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        ' objDevice.NodeObject is used twice: through the With block for the properties, and
        ' passed into the new container.
        With objDevice.NodeObject
            Dim cThanosDisplay As Container = Nothing
            ' The container is added to the parent before its parameters are filled, and it is
            ' added even if no property is available.
            cThanosDisplay = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
            ' The container is added before any parameter, so the parent holds it even when every
            ' property below is unavailable, and it then stays empty.
            parentContainer.Containers.Add(cThanosDisplay)

            ' Each entry is named by the property's ConfigProperty.Name and carries the property
            ' object itself as its last argument.
            If .UCPTbacklightMax.Available Then
                ' Caption example: with label text "A", box value 80 and property name "B", the
                ' caption is "A 80 [B]". The value is taken from the box at the moment of the
                ' call, not from the device.
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTbacklightMax.ConfigProperty.Name _
                , Me.lblUCPTbacklightMax0.Text & " " & (Me.nudUCPTbacklightMax0.Value) & " [" & .UCPTbacklightMax.ConfigProperty.Name & "]" _
                 , False, .UCPTbacklightMax))
            End If
            ' The second maximum box pairs with UCPTbacklightMax1, as in the other methods.
            If .UCPTbacklightMax1.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTbacklightMax1.ConfigProperty.Name _
                , Me.lblUCPTbacklightMax1.Text & " " & (Me.nudUCPTbacklightMax1.Value) & " [" & .UCPTbacklightMax1.ConfigProperty.Name & "]" _
                 , False, .UCPTbacklightMax1))
            End If

            ' The minimum entries follow the maximum ones in the same caption form.
            If .UCPTbacklightMin.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTbacklightMin.ConfigProperty.Name _
                , Me.lblUCPTbacklightMin0.Text & " " & (Me.nudUCPTbacklightMin0.Value) & " [" & .UCPTbacklightMin.ConfigProperty.Name & "]" _
                 , False, .UCPTbacklightMin))
            End If
            If .UCPTbacklightMin1.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTbacklightMin1.ConfigProperty.Name _
                , Me.lblUCPTbacklightMin1.Text & " " & (Me.nudUCPTbacklightMin1.Value) & " [" & .UCPTbacklightMin1.ConfigProperty.Name & "]" _
                 , False, .UCPTbacklightMin1))
            End If

            ' The display time caption uses the box value in the same way.
            If .UCPTdisplayTime.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTdisplayTime.ConfigProperty.Name _
                , Me.lblUCPTdisplayTime.Text & " " & (Me.nudUCPTdisplayTime.Value) & " [" & .UCPTdisplayTime.ConfigProperty.Name & "]" _
                 , False, .UCPTdisplayTime))
            End If

            ' The time config is copied as one property. Its caption uses the section heading,
            ' because no single control shows its value.
            If .UCPTtimeConfig.Available Then
                ' This caption has no value part. With section heading "L" and property name "N",
                ' it reads "L [N]".
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTtimeConfig.ConfigProperty.Name _
                , Me.lblLCDSettings.Text & " [" & .UCPTtimeConfig.ConfigProperty.Name & "]" _
                 , False, .UCPTtimeConfig))
            End If


            ' One copy entry covers the whole display word with all sixteen options. Its caption
            ' shows only the first option's label and selection.
            If .UCPTdisplConfig0.Available Then
                ' The caption takes only option 00's label and combo Text, so it stays the same
                ' when options 01 to 0F change.
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTdisplConfig0.ConfigProperty.Name _
                , Me.lblUCPTdisplConfig00.Text & " " & (Me.cboUCPTdisplConfig00.Text) & " [" & .UCPTdisplConfig0.ConfigProperty.Name & "]" _
                 , False, .UCPTdisplConfig0))
            End If

            ' The submenu entries are added last, in the same order as elsewhere on this page.
            If .UCPTshowSubMenuDuration.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTshowSubMenuDuration.ConfigProperty.Name _
                , Me.lblUCPTshowSubMenuDuration.Text & " " & (Me.nudUCPTshowSubMenuDuration.Value) & " [" & .UCPTshowSubMenuDuration.ConfigProperty.Name & "]" _
                 , False, .UCPTshowSubMenuDuration))
            End If

            ' The submenu count entry is built like the duration entry.
            If .UCPTnrOfSubMenus.Available Then
                cThanosDisplay.Parameters.Add(New Parameter(.UCPTnrOfSubMenus.ConfigProperty.Name _
                , Me.lblUCPTnrOfSubMenus.Text & " " & (Me.nudUCPTnrOfSubMenus.Value) & " [" & .UCPTnrOfSubMenus.ConfigProperty.Name & "]" _
                 , False, .UCPTnrOfSubMenus))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets up a temporary monitor set for the two learn inputs inside one LNS transaction. Every
    ''' failure after the start cancels the transaction and returns False instead of throwing. True
    ''' means the set was committed.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean
        ' nvmps and nvmo hold objects fetched from the monitor set created below.
        Dim nvmps As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        Dim nvmp As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim nvmo As Echelon.LNS.Interop.LcaNvMonitorOptions = Nothing

        ' There is no transaction yet if this fails, so nothing is cancelled.
        Try
            ' The transaction groups the set creation, the option change and the point additions.
            ' Every path after this call either commits or cancels it.
            system.StartTransaction()
        Catch ex As Exception
            ' Returns before gmstLearn or either tag is touched.
            Return (False)
        End Try

        Try
            ' The set is kept in a global so that it can be used outside this call.
            gmstLearn = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            ' The assignment did not happen, so gmstLearn keeps whatever value it held before this
            ' call.
            system.CancelTransaction()
            Return (False)
        End Try

        Try
            ' Fetches the options object of the new set. It is changed below and then assigned
            ' back.
            nvmo = gmstLearn.NvOptions
        Catch ex As Exception
            system.CancelTransaction()
            Return (False)
        End Try

        ' The options are changed on the fetched object and then assigned back to the set.
        Try
            nvmo.GenerateInitialFetch = 1
            ' The poll interval comes from modDefinitions, so every set created here uses the same
            ' interval.
            nvmo.PollInterval = modDefinitions.PollInterval
            nvmo.ReportByException = 1
            gmstLearn.NvOptions = nvmo
        Catch ex As Exception
            system.CancelTransaction()
            Return (False)
        End Try

        ' The tags returned for each monitor point are kept in globals. Both points must be added,
        ' or the whole transaction is cancelled.
        Try
            ' Both points go into the point collection of the set created above.
            nvmps = gmstLearn.NvMonitorPoints
            ' The learn sensor point is added with gdtpnviLearnSensor, and its tag is stored in
            ' gstrTagnviLearnSensor. If the second add throws, this tag has already been stored
            ' even though the transaction is then cancelled.
            gstrTagnviLearnSensor = AddNvMonitorPoint(nvmps, objLonMarkObject.nviLearnSensor, gdtpnviLearnSensor)
            ' The second point is nviLearnTrans. It is passed gdtpnviTransSensor, and its tag is
            ' stored in gstrTagnviTransSensor.
            gstrTagnviTransSensor = AddNvMonitorPoint(nvmps, objLonMarkObject.nviLearnTrans, gdtpnviTransSensor)
        Catch ex As Exception
            system.CancelTransaction()
            Return (False)
        End Try

        ' A failed commit returns False without a cancel call.
        Try
            ' Reached only after every step above has succeeded.
            system.CommitTransaction()
        Catch ex As Exception
            Return (False)
        End Try

        ' True is returned only here, after a commit that did not throw.
        Return (True)
    End Function

#Region "CTLTHANOSDISPLAY CONSTRUCTOR AND INITIALIZE METHOD"
    ''' <summary>
    ''' mainForm must be set. TransferValues reads its LoadFileFlag as soon as any control reads
    ''' successfully.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)
        ' MyBase.New runs first, then InitializeComponent creates every label, box and combo that
        ' the other methods use. None of them can be used before that call completes.
        MyBase.New()
        InitializeComponent()
        ' Assigned after InitializeComponent, so events raised while the controls are built run
        ' before the main form is known.
        mfrmMain = mainForm
    End Sub
#End Region

#Region "CONTROL EVENTS"
    ''' <summary>
    ''' Any change to these boxes, whether by the user or by code, raises ValueChanged.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudUCPTbacklightMax0.ValueChanged _
    , nudUCPTbacklightMax1.ValueChanged _
    , nudUCPTbacklightMin0.ValueChanged _
    , nudUCPTbacklightMin1.ValueChanged _
    , nudUCPTdisplayTime.ValueChanged _
    , nudUCPTshowSubMenuDuration.ValueChanged _
    , nudUCPTnrOfSubMenus.ValueChanged
        ' All seven numeric boxes share this handler. The changed box arrives in sender but is not
        ' passed on.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Combos raise ValueChanged on every index change, including changes made by code.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboUCPTtimeConfigByte0Function.SelectedIndexChanged _
        , cboUCPTtimeConfigByte1Function.SelectedIndexChanged _
        , cboUCPTtimeConfigByte2Function.SelectedIndexChanged _
        , cboUCPTdisplConfig00.SelectedIndexChanged _
        , cboUCPTdisplConfig01.SelectedIndexChanged _
        , cboUCPTdisplConfig02.SelectedIndexChanged _
        , cboUCPTdisplConfig03.SelectedIndexChanged _
        , cboUCPTdisplConfig04.SelectedIndexChanged _
        , cboUCPTdisplConfig05.SelectedIndexChanged _
        , cboUCPTdisplConfig06.SelectedIndexChanged _
        , cboUCPTdisplConfig07.SelectedIndexChanged _
        , cboUCPTdisplConfig08.SelectedIndexChanged _
        , cboUCPTdisplConfig09.SelectedIndexChanged _
        , cboUCPTdisplConfig0A.SelectedIndexChanged _
        , cboUCPTdisplConfig0B.SelectedIndexChanged _
        , cboUCPTdisplConfig0C.SelectedIndexChanged _
        , cboUCPTdisplConfig0D.SelectedIndexChanged _
        , cboUCPTdisplConfig0E.SelectedIndexChanged _
        , cboUCPTdisplConfig0F.SelectedIndexChanged
        ' Nineteen combos share this handler: the three time combos and the sixteen display
        ' options. The changed combo is not passed on.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
#End Region
#End Region
End Class
