' Declares the state and the Infragistics-based layout of a Windows Forms window whose class is
' split across partial declarations. It holds public references to a FacadeControleur and a
' MainBase window, which the creating code assigns. It also holds SQLite connection, command and
' reader objects kept as fields, a private Boolean flag, and six untyped lists. The controls are
' grouped by a name suffix (Client, Ass, Exp, Four, ST), each suffix with its own expandable group
' box and tab control. Every control field is declared WithEvents, so handlers bind to whichever
' control the field currently holds.
Imports Mono.Data.SqliteClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Resources

Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and Nothing until assigned from outside. Any member access through it while it is
    ''' still Nothing throws NullReferenceException, so it must be set before anything in the class
    ''' uses it.
    ''' </summary>
    Public facade As FacadeControleur

    ''' <summary>
    ''' Kept as fields rather than locals, so one connection, one command and one reader are shared
    ''' by every member of the class in all its partial files. Assigning a new object to any of them
    ''' only drops the reference to the previous one; it does not close or dispose it.
    ''' </summary>
    Private SQLConn As SqliteConnection
    Private SQLComm As SqliteCommand
    Private SQLRead As SqliteDataReader

    ''' <summary>
    ''' Private, so only this class can set or read it. The runtime sets it to False when the form
    ''' is constructed, and it keeps that value until a member of the class assigns it.
    ''' </summary>
    Private fermeAvecOK As Boolean
    ''' <summary>
    ''' Public and typed as MainBase, so the creator passes the main window in. While this form is
    ''' referenced, the main window it points to also stays reachable.
    ''' </summary>
    Public fenetrePrin As MainBase

    ''' <summary>
    ''' The lists are Nothing until created. ArrayList stores Object, so each element read back
    ''' needs a cast, and an element of the wrong type fails only at that cast with
    ''' InvalidCastException. The suffixes match the control groups below, except Pro, which has no
    ''' tab control, group box or editors of its own.
    ''' </summary>
    Private cardsClient As ArrayList
    Private cardsAss As ArrayList
    Private cardsExp As ArrayList
    Private cardsPro As ArrayList
    Private cardsFour As ArrayList
    Private cardsST As ArrayList

    ''' <summary>
    ''' Container for designer-created components. Disposing the container disposes every component
    ''' added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Visual Basic wraps each WithEvents field in a property. A method declared with Handles on
    ''' such a field is attached to whatever control is assigned to it, and reassigning the field
    ''' detaches the handler from the old control and attaches it to the new one.
    ''' </summary>
    Friend WithEvents questionLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Lablewh As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InfosGenGroup As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraScrollBar1 As Infragistics.Win.UltraWinScrollBar.UltraScrollBar
    Friend WithEvents UltraTabPageControl15 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel25 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox6 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel29 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel32 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel33 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel34 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel35 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel36 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox7 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel37 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel38 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel39 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel40 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel41 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel42 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Text editors are grouped by suffix, and the groups differ in size: Client has nine, Four has
    ''' nineteen, Exp has eighteen and Ass has three. No editor uses the ST or Pro suffix. When a
    ''' field is added to one group, its counterparts in the other groups do not exist automatically
    ''' and must be declared separately.
    ''' </summary>
    Friend WithEvents CodePostalClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PaysClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ProvinceClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents wwwClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NotesClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomCompagnieFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelTravailFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelMaisonFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CourrielFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelTravail2Four As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteTravailFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteTravail2Four As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NoRueFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents VilleFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CodePostalFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PaysFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ProvinceFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents wwwFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NotesFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelTravailExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelMaisonExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FaxExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CourrielExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelTravail2Exp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteTravailExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteTravail2Exp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NoRueExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents VilleExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CodePostalExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PaysExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ProvinceExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents wwwExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NotesExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PrenomPersonneAss As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomPersonneAss As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CellAss As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PrenomPersonneClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomPersonneClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CellClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FaxClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PrenomPersonneFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomPersonneFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CellFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FaxFour As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PrenomPersonneExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomPersonneExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CellExp As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' There is one tab control for each suffix ST, Four, Exp, Client and Ass, and each pairs with
    ''' the expandable group box of the same suffix declared nearby.
    ''' </summary>
    Friend WithEvents TabsST As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents TabsFour As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents TabsExp As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents GroupClient As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents TabsClient As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents GroupAss As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents TabsAss As Infragistics.Win.UltraWinTabControl.UltraTabControl
    ''' <summary>
    ''' There is one button for each of the suffixes Four, Exp, Ass and Client, and none for ST.
    ''' Because the buttons are WithEvents fields, their Click handlers can be bound with Handles
    ''' clauses in any partial declaration of this class.
    ''' </summary>
    Friend WithEvents OuvrirFenContactFour As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OuvrirFenContactExp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OuvrirFenContactAss As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OuvrirFenContactClient As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupST As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents GroupFour As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents GroupExp As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel7 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage

End Class
