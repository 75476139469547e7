-- The panel-notes database's one table, as frmPanelNotes reads and writes it.
CREATE TABLE IF NOT EXISTS PanelNotes (PanelGUID TEXT, NoteHeader TEXT, NoteTypeID INTEGER, Memo TEXT);
