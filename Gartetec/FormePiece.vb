' Holds the shared state of the room-editing form: the current node and grid row, the Direct3D
' device and vertex buffers, the wall lists, the world and screen bounds, and the measured floor,
' ceiling, wall, perimeter and volume quantities. It also imports the GDI BitBlt function, builds
' the designer controls in the constructor and frees the component container on disposal. These
' fields live on the class, so every method of the partial class reads and writes the same values.
Imports System.Runtime.InteropServices
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Drawing.Color
Imports System.Math

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------
    '----------------------------------------- CREE LE GRAPHE DES NOEUD -----------------------------------------------
    '------------------------------------------------------------------------------------------------------------------
    Public nodeActuelle As Node
    Public activiteActuelle As Infragistics.Win.UltraWinGrid.UltraGridRow
    Public fini As Boolean
    Dim couleurPlancher As System.Drawing.Color
    Dim couleurPlancherMat As Material
    Dim couleurFondationMat As Material

    Dim surfaceSelectionneeBool As Boolean
    '------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------  Le moteur 3D -----------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------

    '-Variable globales- DirectX
    Dim cameraPosition As Vector3
    Dim aspect As Single

    '-Variable globales- Acces au tableau affichant les murs  
    Dim Xmin As Single
    Dim Ymin As Single
    Dim Xmax As Single
    Dim Ymax As Single

    '-Variable globales- Controle des zooms
    Dim XminScr As Single
    Dim YminScr As Single
    Dim XmaxScr As Single
    Dim YmaxScr As Single

    '-Variable globales- Creation des objets 2D
    Dim listeMurs As ArrayList
    Dim listeMursBak As ArrayList
    Dim listeMursCopy As ArrayList
    Dim MurConstruction As Mur
    Dim IndexMurADeplacer As Integer

    'Variable globale determinant l'activation des fonction aimett
    Dim snapping As Boolean

    'Propriétés du moteur 3D
    Dim myPresentParameters As Microsoft.DirectX.Direct3D.PresentParameters
    Dim myDevice As Microsoft.DirectX.Direct3D.Device
    Dim listepoints2() As Microsoft.DirectX.Direct3D.CustomVertex.PositionColored
    Dim vbufSurfaceInt2 As VertexBuffer
    Dim vbufsurfaceFond As VertexBuffer
    Dim primCountSurfaceInt2 As Integer
    Dim primCountSurfaceFondation As Integer
    ''' <summary>
    ''' FromArgb takes alpha, red, green and blue in that order, so this colour has alpha 0 (fully
    ''' transparent) and a blue channel of 153 out of 255.
    ''' </summary>
    Dim backColorRender As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 0, 0, 153)

    'Variables utiles pour la determination de l'EDITMODE si on est en "plancher", "mur", "insert" ou "grip"
    Dim mode As String

    'Variables globales
    Public fenetrePrin As MainBase
    Public fenetreProprietesPiece As ProprietesBase
    Public modeSelection As Boolean
    Public modeExcavation As Boolean

    Dim surfaceInterieure As Double
    Dim perimetreSansAju As Double

    'Variables globales
    Public PlancherVal As Double

    Public PlafondVal As Double

    Public MursVal As Double

    Public PerimetreVal As Double

    Public VolumeVal As Double

    Public selectionSurfaceMurs As Double
    Public selectionsurfaceplancherplafond As Double
    Public surfaceSelectionnee As Double
    Public perimetreSelectionne As Double
    Public customSelectionne As Double
    Public customUnites As String
    Public activerow As Infragistics.Win.UltraWinGrid.UltraGridRow

    Public screenshot As Bitmap
    Public screenshotBW As Bitmap

    Public quantiteAuto As Boolean

    Dim fermeAvecOk As Boolean

    ''' <summary>
    ''' Both unit strings begin with a space, so they can be appended straight after a formatted
    ''' number, as in a value of 12 becoming "12 pi".
    ''' </summary>
    Public Const UNITESLONG As String = " pi"
    Public Const UNITESSURFACE As String = " pi ²"

    Dim textScale As Single

    Dim listeMursOffset As ArrayList

    Dim lastPan As PointF
    ''' <summary>
    ''' Starts False so no pan is in progress until one begins; lastPan is only meaningful while
    ''' this flag is True.
    ''' </summary>
    Dim panning As Boolean = False

    ''' <summary>
    ''' Starts at zero, so nothing is shifted until another value is assigned.
    ''' </summary>
    Public offset As Double = 0.0

    Public listeInversee As Boolean = False

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    ''' <summary>
    ''' BitBlt copies a rectangle of pixels from the source device context to the destination one
    ''' using the raster operation in dwRop, and returns False on failure; Auto lets the runtime
    ''' pick the character set for the call.
    ''' </summary>
    Public Declare Auto Function BitBlt Lib "GDI32.DLL" (ByVal hdcDest As IntPtr, _
      ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, _
      ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, _
      ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the designer controls and the
    ''' components container that Dispose later releases.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly; on the finalizer path they may already be finalized, so they are skipped,
        ' while the base call below always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
