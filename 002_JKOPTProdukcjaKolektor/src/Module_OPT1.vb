' Holds module-wide state for document generation; Zapisz_Dokument forwards to Dodaj_PWP_RWS,
' which only shows a message and, lacking a Return, yields False.
Imports CDNBase
Imports JK_Bibliotekax_4.Module_Form_Status
Imports JK_Bibliotekax_4.Module_Form_StatusTree
Imports JK_Bibliotekax_4.JK_TreeView

Module Module_OPT1

    Public _DataTable As New DataTable
    Public _load As Boolean = True

    Public JK_Progres As New JK_Bibliotekax_4.JK_Progress

    Public Sub Zapisz_Dokument()

        Dodaj_PWP_RWS()

    End Sub

    'Dodawanie dokumentów
    Public GenerujDokumenty_BLAD As Boolean = False

    Public Function Dodaj_PWP_RWS() As Boolean

        MsgBox("Generowanie PWP/RWS")

    End Function


End Module
