' Fills the about box's list once, when the form loads, with the assembly description, a build
' string and fixed feature and requirement text. Each Add appends one row in call order, so the
' order of these statements is the order shown to the user. Empty strings add blank rows that act
' as spacers between groups.
Option Strict Off
Option Explicit On
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.lbAbout.Items.Add("belvelio Light Boogie, " & My.Application.Info.Description)
        Me.lbAbout.Items.Add("")
        Me.lbAbout.Items.Add("Build " + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Revision.ToString)

        Me.lbAbout.Items.Add("")
        ' The same variable t is reused for the next long line before it is added.
        Dim t As String = " Original source code from Martin Reed for 'DMX Stage Lighting Console v1.5' (www.stagesource.example)"
        Me.lbAbout.Items.Add(t)
        Me.lbAbout.Items.Add("")
        t = " MS .NET framework conversion and Stage, Show and Music enhancements by Paul Graves (www.lightshow.example)"
        Me.lbAbout.Items.Add(t)
        Me.lbAbout.Items.Add(" Features Include:")
        Me.lbAbout.Items.Add("   512 DMX channels control, 'Bubble Up' banks, Custom headers & colors, hot patching")
        Me.lbAbout.Items.Add("   Selectable chase ranges with floor & ceiling control & channel disable")
        Me.lbAbout.Items.Add("   Chases from Cues or music derived, tempo aware")

        Me.lbAbout.Items.Add("   XML files for all presets, Patch definitions, colors, etc")
        Me.lbAbout.Items.Add("   Sparce matrix processing allows rapid dmx updates across spanned channel ranges")

        Me.lbAbout.Items.Add("")
        Me.lbAbout.Items.Add(" Initial release date, April 2009")
        Me.lbAbout.Items.Add(" Platform - XP & Vista")

        Me.lbAbout.Items.Add("")
        Me.lbAbout.Items.Add(" Actual lighting control requires an Enttec DMX USB Pro. (www.enttec.com)")
        ' This is display text only, because nothing in this form checks any date.
        Me.lbAbout.Items.Add(" This Beta uses expiration for version control.  Renewal requires downloading the latest copy")
        Me.lbAbout.Items.Add("")
        Me.lbAbout.Items.Add(" Your suggestions welcome, paul.graves@mail.example")

    End Sub

End Class
