' Declares the state and control fields of a Windows Forms window that arranges food into meals by
' day. Meals has bounds 6 and 5, so it holds 7 × 6 = 42 MealBox slots. ActiveDay and ActiveMealBox
' point at the current entry and start as day 0 and Nothing. TotalFoodValues, FoodGraph and
' CurrentUser are also empty until other code fills them. The Option line makes every variable in
' this file need a declaration.
Option Explicit On

Imports Dordania.Global.Types
Imports Newtonsoft.Json
Imports System.Web
Imports Dordania.Application.UnitScan
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Charts
Imports Dordania.Application.Protect
Imports Microsoft.Office.Interop

Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form
    Private _txtDays As String
    ''' <summary>
    ''' Public, so code outside the form can set it before the form is used; the field starts as
    ''' Nothing.
    ''' </summary>
    Public CurrentUser As clsUser
    Private txtODays As String
    ''' <summary>
    ''' Defaults to 0, which is the first day index of Meals, whose day range is 0 to 6.
    ''' </summary>
    Dim ActiveDay As Integer
    Dim FoodGraph As frmFoodGraph
    Dim FavCategory As String
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is ReDim'd; indexing it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim TotalFoodValues() As Double
    ''' <summary>
    ''' Holds a reference to one of the form's ListView controls, or Nothing; it is never a copy of
    ''' the control.
    ''' </summary>
    Dim ActiveMealBox As ListView
    ''' <summary>
    ''' The colours of protein, carbohydrates and fat in the calorie pie and its legend.
    ''' </summary>
    Dim ColorH As Color = Color.IndianRed
    Dim ColorP As Color = Color.Gold
    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields unhooks the Handles-clause
    ''' handlers from the old control and hooks them to the new one.
    ''' </summary>
    Friend WithEvents lblItemTooltip As System.Windows.Forms.Label
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMoveUp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMoveDown As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecommendations As System.Windows.Forms.MenuItem
    Friend WithEvents grpRecommendations As System.Windows.Forms.GroupBox
    Friend WithEvents txtRecommendations As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like ColorH and ColorP, this is initialised when the form is constructed, before the
    ''' constructor body runs.
    ''' </summary>
    Dim ColorS As Color = Color.CornflowerBlue
    ''' <summary>
    ''' Meals is (day 0-6, meal 0-5). ReDim Preserve can resize only its last dimension, so
    ''' changing the first dimension discards every MealBox already stored.
    ''' </summary>
    Dim Meals(6, 5) As mdlGlobal.MealBox
    Private components As System.ComponentModel.IContainer
    Friend WithEvents clmhBlank As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmCValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmUnits As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' These have the same type as ActiveMealBox, so any of them can be assigned to it.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
End Class
