' Declares the page's fields: helper and business objects created anew with each page instance, a
' public counter starting at 1, and two public strings.
Imports System.Web
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core

Partial Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page
    Dim _genFun As New GenFunction
    Dim _objCaredeskBLL As New CareDeskBLL
    Dim _objCareDeskdto As New CareDeskdto
    Dim _objInvestigationBLL As New InvestigationBLL

    Public gvPainSlno As Integer = 1

    ''' <summary>
    ''' Both strings start empty rather than Nothing, so they can be appended to or compared without
    ''' a null check.
    ''' </summary>
    Public Resultset As String = ""
    Public PrevData As String = ""

    ' Socio Demography declaration starts here


End Class
