' Declares frmRun's scene, save and btnIC buttons and the chase-preset radio button as WithEvents
' fields, so that handler methods can bind to them with Handles clauses.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports Statements "

Imports System.Threading
Imports System.Math
Imports AxWMPLib
Imports System.DirectoryServices
Imports System.Data.SqlClient
Imports AxAudioSoundRecorder
Imports MSCommLib
Imports System.XML.Serialization
Imports System.Xml.XPath

#End Region

Partial Friend Class frmRun
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdSceneB As System.Windows.Forms.Button
    Public WithEvents cmdSaveA As System.Windows.Forms.Button
    Public WithEvents cmdSceneA As System.Windows.Forms.Button
    ''' <summary>
    ''' OptChasePreset_CheckedChanged binds here, and checking this option shows the presets panel
    ''' and starts TimerWatch.
    ''' </summary>
    Public WithEvents OptChasePreset As System.Windows.Forms.RadioButton
    Public WithEvents btnIC1 As System.Windows.Forms.Button
    Public WithEvents btnIC4 As System.Windows.Forms.Button
    Public WithEvents btnIC3 As System.Windows.Forms.Button
    Public WithEvents btnIC2 As System.Windows.Forms.Button
    Public WithEvents btnIC5 As System.Windows.Forms.Button
End Class
