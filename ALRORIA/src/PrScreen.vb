Imports C1.C1Preview
Imports C1.Win.C1Preview

''' <summary>
''' Display Print Preview for Screens and will do a instant printing when lPrint
''' is TRUE and PrScreen will closed
''' </summary>
''' <remarks></remarks>
Public Class PrScreen

    Dim cHeader As String
    Dim gForm As Bitmap
    Dim lPrint As Boolean

    ''' <summary>
    ''' Constructor for Display Form PrScreen
    ''' </summary>
    ''' <param name="gScr">    Screen Image</param>
    ''' <param name="cHead">   Form Title</param>
    ''' <param name="lP">      .T. will make a print command </param>
    ''' <remarks></remarks>
    Sub New(ByVal gScr As Bitmap, ByVal cHead As String, ByVal lP As Boolean)

        InitializeComponent()

        gForm = gScr
        ' cHead must not be Nothing, or ToString throws here.
        cHeader = cHead.ToString
        lPrint = lP
    End Sub

    ''' <summary>
    ''' Empty Picture
    ''' </summary>
    ''' <param name="sender">Form ID</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed here, so this form instance cannot build a preview again.
        Pdoc.Clear()
        Pdoc.Dispose()
        Pdoc = Nothing

        gForm = Nothing
        cHeader = Nothing

        lPrint = False

    End Sub

    ''' <summary>
    ''' Display Image on PictureBox
    ''' </summary>
    ''' <param name="sender">   </param>
    ''' <param name="e">        </param>
    ''' <remarks></remarks>
    Private Sub PrScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Text = cHeader.ToString
        ' PBox is never shown; it only holds the image for PrintScreen to read.
        PBox.Image = gForm
        If lPrint = True Then

            ' Hidden first so the print-at-once path never shows the preview window.
            Hide()

            Application.DoEvents()
            ' The document must be built before the Print click below, or the print button has no
            ' pages to send.
            PrintScreen()

            C1PInv.ToolBars.File.Print.PerformClick()

            Close()

        Else
            PrintScreen()
        End If

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' On a form shown with ShowDialog, setting DialogResult closes it and raises FormClosing.
        DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Show Result to screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintScreen()
        With Pdoc
            .AllowNonReflowableDocs = True
            ' These .3in margins replace the 1in margins set in the designer.
            .PageLayout.PageSettings.LeftMargin = ".3in"
            .PageLayout.PageSettings.RightMargin = ".3in"
            .PageLayout.PageSettings.TopMargin = ".3in"
            .PageLayout.PageSettings.BottomMargin = ".3in"
            .PageLayout.PageSettings.Landscape = True
            .StartDoc()

            'Add the screen image to the document
            .RenderDirectImage(0.3, 0.3, PBox.Image, 9, 7.8, .Style)

            .EndDoc()

        End With

    End Sub


End Class
