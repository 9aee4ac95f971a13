''' <summary>
''' Shows the trial prompt, letting the user keep trying, cancel or buy. On load the form centres
''' itself. Each time it is activated, it disables the Try button once the days label reads zero or
''' less. Cancel and Try both close the form, and only Cancel also sets Main.TrialCancel. Buy runs a
''' purchase through a late-bound COM control; on a zero result it shows and saves the serial, then
''' closes.
''' </summary>
Public Class frmTrial
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub frmTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres in the primary screen's working area, e.g. a height of 1000 and form height 300
        ' gives Top = 500 - 150 = 350.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub

    Private Sub frmTrial_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Val turns non-numeric text into 0, so a blank or unreadable days label also disables
        ' Try; this runs on every activation, not only the first.
        If Val(lblDays.Text) <= 0 Then cmdTry.Enabled = False
    End Sub

#Region " Controls"
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
        ' Try closes without setting this flag, so the flag is what separates a cancel from a
        ' continued trial.
        Main.TrialCancel = True
    End Sub

    Private Sub cmdTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTry.Click
        Me.Close()
    End Sub

    Private Sub cmdReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuy.Click
        Dim ActivationResult As Integer
        Dim Serial As String
        Dim SerialCount As Integer

        ' Declared without a type so the COM members below are bound at run time.
        Dim esActivate

        ' Creates the purchase control by its COM ProgID.
        esActivate = CreateObject("eSellerateControl.350")
        ' Purchase returns an integer status that the Select below maps to a message or to
        ' success.
        ActivationResult = esActivate.Purchase(PubID, EsID, "", "http://www.vendor.example/investor.htm", "Contoso Software Real Estate Investor Manager", "", 0, "", AffID, "", ActID, "")

        Select Case ActivationResult
            Case -2
                MsgBox("The eSellerate Purchase engine was not found!!")
            Case -3

            Case -25000
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25000)", 0, "Error")
            Case -25001
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Our server may not have finished processing your order yet. Please recheck your serial number and try again in a few minutes." & vbCrLf & vbCrLf & "(Error = -25001", 0, "Error")
            Case -25002
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25002)", 0, "Error")
            Case -25003
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25003)", 0, "Error")
            Case -25004
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25004)", 0, "Error")
            Case -25005
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Real Estate Investor Manager has already been registered on another computer. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25005", 0, "Error")

            Case -25009
                ActivationResult = MsgBox("Product activation for Real Estate Investor Manager failed. Real Estate Investor Manager has already been registered on another computer. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(Error = -25009", 0, "Error")

            ' Success path: the serial taken is the one at the index equal to the serial count.
            Case 0
                SerialCount = esActivate.GetSerialNumberCount()
                Serial = esActivate.GetSerialNumber(SerialCount)
                Me.txtSerial.Text = Serial
                ' SaveSetting writes under the Visual Basic program settings area of the current
                ' user's registry, so the serial persists between runs.
                SaveSetting("MBCSREI", "Options", "SerialNumber", Serial)
                cmdBuy.Visible = False
                Me.Close()

            Case Else
        End Select

        ' Drops the reference to the COM object once the result has been handled.
        esActivate = Nothing
    End Sub
#End Region

End Class
