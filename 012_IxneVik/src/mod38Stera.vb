''' <summary>
''' Named by frm10売上登録's imports beside mod37Fenrador; the Stera terminal screen (frm38Stera) shares mod37Fenrador's names.
''' </summary>
Module mod38Stera
End Module
