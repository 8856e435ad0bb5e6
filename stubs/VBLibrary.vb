' Stand-in for VBLibrary, the VB6-compatibility control library of the migration: only what CtrPdr's
' forms and modules use, built on the real WinForms classes.
Namespace VBLibrary

    Public Interface IVB6ComponentContainer
    End Interface

    Public Class VB6Form
        Inherits Form
        Implements IVB6ComponentContainer

        Private mBorderStyle As VBRUN.FormBorderStyleConstants

        ''' <summary>True while the designer layout is built.</summary>
        Public Property ObjectIsInitializing As Boolean

        Protected Overridable Sub InitializeComponents()
        End Sub

        Public Shadows Property BorderStyle() As VBRUN.FormBorderStyleConstants
            Get
                Return mBorderStyle
            End Get
            Set(ByVal Value As VBRUN.FormBorderStyleConstants)
                mBorderStyle = Value
                ' Only vbFixedSingle changes the border here. Any other VB6 value (0 none, 2
                ' sizable, 3 fixed dialog, 4 and 5 tool windows) is stored but leaves the form's
                ' border as it was, unlike VB6, which applies each one.
                If Value = VBRUN.FormBorderStyleConstants.vbFixedSingle Then FormBorderStyle = FormBorderStyle.FixedSingle
            End Set
        End Property

        Public Property MaxButton() As Boolean
            Get
                Return MaximizeBox
            End Get
            Set(ByVal Value As Boolean)
                MaximizeBox = Value
            End Set
        End Property

        Public Property MinButton() As Boolean
            Get
                Return MinimizeBox
            End Get
            Set(ByVal Value As Boolean)
                MinimizeBox = Value
            End Set
        End Property
    End Class

    Public Class VB6MdiForm
        Inherits VB6Form

        Public Property HideMainMenuOnChildFormActivate As Boolean
    End Class

    ''' <summary>
    ''' A VB6 Timer: enabled from the start, it ticks every Interval milliseconds while Enabled and
    ''' Interval is above 0.
    ''' </summary>
    Public Class VB6Timer
        Inherits Component

        Private WithEvents mTimer As New Timer
        Private mEnabled As Boolean = True
        Private mInterval As Integer

        Public Event Tick As EventHandler

        Public Sub New(ByVal pContainer As IContainer)
            pContainer.Add(Me)
        End Sub

        Public Property Name6 As String
        Public Property ParentForm As IVB6ComponentContainer

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal Value As Boolean)
                mEnabled = Value
                Atualiza()
            End Set
        End Property

        Public Property Interval() As Integer
            Get
                Return mInterval
            End Get
            Set(ByVal Value As Integer)
                mInterval = Value
                Atualiza()
            End Set
        End Property

        Private Sub Atualiza()
            mTimer.Stop()
            If mEnabled AndAlso mInterval > 0 Then
                mTimer.Interval = mInterval
                mTimer.Start()
            End If
        End Sub

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            RaiseEvent Tick(Me, e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class VB6ImageList
        Inherits Component
        Implements ISupportInitialize

        Public Property ImageList As ImageList
        Public Property MaskColor As Color
        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As IVB6ComponentContainer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A control the designer initializes, holding the strip that shows its items.</summary>
    Public Class VB6StripHost
        Inherits Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6Toolbar
        Inherits VB6StripHost

        Public Property ButtonHeight As Single
        Public Property ButtonWidth As Single
        Public Property ImageList As VB6ImageList
        Public Property ToolStrip As ToolStrip
    End Class

    Public Class VB6StatusBar
        Inherits VB6StripHost

        Public Property StatusStrip As StatusStrip
    End Class

    ''' <summary>A VB6 PictureBox: a container for other controls.</summary>
    Public Class VB6PictureBox
        Inherits Panel
        Implements ISupportInitialize

        Public Shadows Property BorderStyle() As VB6BorderStyleConstants
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle, VB6BorderStyleConstants.vbFixedSingle, 0)
            End Get
            Set(ByVal Value As VB6BorderStyleConstants)
                MyBase.BorderStyle = If(Value = VB6BorderStyleConstants.vbFixedSingle, Windows.Forms.BorderStyle.FixedSingle, Windows.Forms.BorderStyle.None)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6ComboBox
        Inherits ComboBox

        Private mStyle As VBRUN.ComboBoxConstants

        Public Property Style() As VBRUN.ComboBoxConstants
            Get
                Return mStyle
            End Get
            Set(ByVal Value As VBRUN.ComboBoxConstants)
                mStyle = Value
                ' Only vbComboDropdownList changes the control here. Styles 0 and 1 are stored
                ' with no effect, unlike VB6, where they give a dropdown combo and a simple combo.
                If Value = VBRUN.ComboBoxConstants.vbComboDropdownList Then DropDownStyle = ComboBoxStyle.DropDownList
            End Set
        End Property
    End Class

    Public Class VB6Label
        Inherits Label
    End Class

    Public Class VB6CommandButton
        Inherits Button
    End Class

    Public Class VB6MainMenu
        Inherits MenuStrip
    End Class

    Public Class VB6Menu
        Inherits ToolStripMenuItem
    End Class

    ''' <summary>A VB6 control array: the controls by their index.</summary>
    Public Class VB6ControlArray(Of T)
        Inherits ObjectModel.ReadOnlyCollection(Of T)

        Public Sub New(ByVal pItens As T())
            MyBase.New(pItens)
        End Sub
    End Class

    Public Enum VB6BorderStyleConstants
        vbFixedSingle = 1
    End Enum

    Namespace VBRUN
        Public Enum FormBorderStyleConstants
            vbFixedSingle = 1
        End Enum

        Public Enum ComboBoxConstants
            vbComboDropdownList = 2
        End Enum
    End Namespace

    Public Module VB6Methods

        ''' <summary>
        ''' VB6 Load: loads the form; called from Sub Main, it runs the message loop, so the program
        ''' keeps running until the form unloads.
        ''' </summary>
        Public Sub Load6(ByVal pForm As Form)
            ' VB6's Load only loads a form without showing it. Here Application.Run shows the form
            ' and blocks until it closes.
            Application.Run(pForm)
        End Sub

        ''' <summary>VB6 Unload: closes the form.</summary>
        Public Sub Unload6(ByVal pForm As Form)
            pForm.Close()
        End Sub

        ''' <summary>VB6 Dir: the file's name when it exists, else "". Paths may use "\".</summary>
        Public Function Dir6(ByVal pCaminho As String, ByVal pAtributos As FileAttribute) As String
            Return FileSystem.Dir(pCaminho.Replace("\"c, IO.Path.DirectorySeparatorChar), pAtributos)
        End Function

    End Module

End Namespace

Public Module VisualBasic6_Support

    ''' <summary>Readies the library once per program; this stand-in holds nothing to ready.</summary>
    Public Sub EnsureVB6LibraryInitialization()
    End Sub

End Module
