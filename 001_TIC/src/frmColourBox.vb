''' <summary>
''' Lets the user pick a colour theme for one thumbnail, for the selected thumbnails, or for every
''' thumbnail in the thumb panel. Load fills the combo from the colour theme enum and shows the
''' passed thumbnail's palette. The combo's selected index is stored directly as each image's
''' Palette value. Changing the combo or an option button writes that index into the images in scope
''' and hands each image back through setImage.
''' </summary>
Public Class frmColourBox

    Private thumb As ImageThumbnail

    ''' <summary>
    ''' Stays True until Load finishes, so the combo selections made while the form is being filled
    ''' do not rewrite any thumbnail.
    ''' </summary>
    Private firstTime As Boolean = True

    ''' <summary>
    ''' Looks up localised captions in the TIC.LanguageStrings resources of the assembly that holds
    ''' gui.
    ''' </summary>
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New(ByVal thumb As ImageThumbnail)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.thumb = thumb

    End Sub

    Private Sub frmColourBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Localise this form
        grpThumbnailSelection.Text = LocRM.GetString("grpThumbnailSelection")
        optApplyToThisThumb.Text = LocRM.GetString("optApplyToThisThumb")
        optApplyToSelectedThumb.Text = LocRM.GetString("optApplyToSelectedThumb")
        optApplyToAllThumb.Text = LocRM.GetString("optApplyToAllThumb")
        grpColourTheme.Text = LocRM.GetString("StatusReportColScheme")

        ' put colour schemes in combo box
        initialiseColourCombo()
        ' show thumb colour theme
        showCurrentColourTheme()

        ' If this changes the check, its CheckedChanged handler runs and writes the combo's
        ' current theme to the passed thumbnail.
        optApplyToThisThumb.Checked = True

        Me.firstTime = False
    End Sub

    Private Sub initialiseColourCombo()
        Dim values As Array

        Dim palette As New ColourPalette
        ' GetValues returns the theme values sorted by value, so each combo position follows the
        ' enum order, and the form treats that position as the palette value.
        values = System.Enum.GetValues(GetType(ColourPalette.COLOUR_THEMES))
        Dim idx As Integer
        For Each idx In values
            cmbColourThemes.Items.Add(palette.getColourThemeString(idx))
        Next
        ' This raises SelectedIndexChanged, which is ignored here because firstTime is still True.
        cmbColourThemes.SelectedIndex = 0
    End Sub

    Private Sub showCurrentColourTheme()
        ' The palette must be a valid combo index; a value outside the item count throws
        ' ArgumentOutOfRangeException.
        cmbColourThemes.SelectedIndex = thumb.getImage.Palette
    End Sub


    Private Sub cmbColourThemes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColourThemes.SelectedIndexChanged
        If Not Me.firstTime Then
            Dim t As ImageThumbnail
            Dim img As TicImage
            If optApplyToThisThumb.Checked = True Then

                ' update current thumb only
                img = thumb.getImage
                img.Palette = cmbColourThemes.SelectedIndex
                thumb.setImage(img)
            ElseIf Me.optApplyToSelectedThumb.Checked Then
                ' update selected thumbs
                For Each t In GuiFactory.getInstance().getThumbPanel.Controls
                    If t.Selected Then
                        img = t.getImage
                        img.Palette = cmbColourThemes.SelectedIndex
                        t.setImage(img)
                    End If
                Next
            Else
                ' update all thumbs
                For Each t In GuiFactory.getInstance().getThumbPanel.Controls
                    img = t.getImage
                    img.Palette = cmbColourThemes.SelectedIndex
                    t.setImage(img)
                Next
            End If
        End If


    End Sub

    Private Sub optApplyToThisThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToThisThumb.CheckedChanged
        ' update current thumb only
        Dim img As TicImage = thumb.getImage
        img.Palette = cmbColourThemes.SelectedIndex
        thumb.setImage(img)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this option becomes checked and when it is cleared, and
    ''' either way the current theme goes to the selected thumbnails.
    ''' </summary>
    Private Sub optApplyToSelectedThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToSelectedThumb.CheckedChanged
        ' update selected thumbs
        Dim t As ImageThumbnail
        Dim img As TicImage
        For Each t In GuiFactory.getInstance().getThumbPanel.Controls
            If t.Selected Then
                img = t.getImage
                img.Palette = cmbColourThemes.SelectedIndex
                t.setImage(img)
            End If
        Next
    End Sub

    Private Sub optApplyToAllThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToAllThumb.CheckedChanged
        ' update all thumbs
        Dim t As ImageThumbnail
        Dim img As TicImage
        For Each t In GuiFactory.getInstance().getThumbPanel.Controls
            img = t.getImage
            img.Palette = cmbColourThemes.SelectedIndex
            t.setImage(img)
        Next
    End Sub
End Class
