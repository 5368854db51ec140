' Sostituto di dao.DBEngine (DAO, COM). autobackup ne crea uno a ogni Timer1_Tick e non lo usa.
Namespace dao

    Public Class DBEngine
    End Class

End Namespace
