' Declares Object-typed arrays on the partial Form1 class and a constructor that builds the form;
' array elements start as Nothing.
Imports System.Windows.Forms



Partial Public Class Form1

    ''' <summary>
    ''' Upper bound 300 gives 301 slots, indices 0 through 300.
    ''' </summary>
    Dim KonsolTD(300) As Object
    Dim ConsolTDfile(300) As Object
    ''' <summary>
    ''' Two dimensions, 101 by 2, indexed (0..100, 0..1).
    ''' </summary>
    Dim MapControler(100, 1) As Object
    Dim fultime(100) As Object
    ''' <summary>
    ''' Each Igrog array has bound 32, so all share indices 0 through 32.
    ''' </summary>
    Dim IgrogName(32) As Object
    Dim IgrogDead(32) As Object
    Dim IgrogEye(32) As Object
    Dim Igroghedshot(32) As Object
    Dim IgrogInRow(32) As Object
    Dim IgrogRival(32) As Object
    Dim IgrogSelf(32) As Object
    Dim IgrogKills(32) As Object
    Dim IgrogMoney(32) As Object
    Dim IgrogTimer(32) As Object
    Dim IgrogPing(32) As Object
    Dim IgrogIp(32) As Object
    Dim IgrogTeam(32) As Object
    Dim IgrogHesh(32) As Object
    Dim IgrogRang(32) As Object
    Dim IgrogTeamKills(32) As Object
    Dim IgrogArtefact(32) As Object

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
