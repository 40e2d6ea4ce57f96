/*
 * Saves and restores the column order of a WPF GridView for each user, program, UC and list name.
 * CambioOrdineListView joins the headers in their current order into one '#'-terminated string and
 * stores it in a layoutlistview row. LeggiOrdineListView splits that string and moves the existing
 * columns to match. Both methods must be given the same keys for a saved order to be found.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Data.SqlClient;
using System.Drawing.Printing;
using System.IO.Compression;
using System.Linq;
using System.Management;
using System.Net.Mail;
using System.Net.NetworkInformation;
using System.Printing;
using System.Reflection.Emit;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using System.Windows.Xps.Packaging;
using static System.Net.Mime.MediaTypeNames;

namespace Libreria
{
    public static class ViewList
    {
        /// <summary>
        /// Serve a salvare la posizione delle colonne di una listView
        /// </summary>
        public static void CambioOrdineListView(GridView gv, string programma, string UC, string nomelista)
        {
            var str = string.Empty;
            for (int i = 0; i < gv.Columns.Count; i++)
            {
                // Each header is followed by '#', so columns A, B, C give "A#B#C#". A null header
                // adds an empty segment.
                str += gv.Columns[i].Header?.ToString() + "#";
            }
            using (var _db = new DataContext.LibreriaSystemContext())
            {
                // A row is added on the first save for these keys; after that, the same row's
                // order string is overwritten.
                var record = _db.layoutlistview.FirstOrDefault(x => x.Utente == InfoGlobali.CodiceUtente && x.Programma == programma && x.UC == UC && x.NomeLista == nomelista);
                if (record == null)
                {
                    record = new layoutlistview();
                    record.Utente = InfoGlobali.CodiceUtente;
                    record.Programma = programma;
                    record.UC = UC;
                    record.NomeLista = nomelista;
                    _db.layoutlistview.Add(record);
                }
                record.OrdinamentoCampi = str;
                _db.SaveChanges();
            }
        }
        /// <summary>
        /// serve a rileggere la posizione delle colonne
        /// </summary>
        public static void LeggiOrdineListView(GridView gv, string programma, string UC, string nomelista)
        {
            using (var _db = new DataContext.LibreriaSystemContext())
            {
                var record = _db.layoutlistview.FirstOrDefault(x => x.Utente == InfoGlobali.CodiceUtente && x.Programma == programma && x.UC == UC && x.NomeLista == nomelista);
                if (record == null) return;
                GridView newGridView = new GridView();
                newGridView.Columns.Clear();
                // The trailing '#' leaves an empty last element. The loop stops at Length - 1, so
                // "A#B#C#" splits into A, B, C and "", and only the first three are used.
                var colonne = record.OrdinamentoCampi.Split("#");
                for (int i = 0; i < colonne.Length - 1; i++)
                {
                    // Headers are matched by exact text. Saved names with no current column are
                    // skipped, and columns missing from the saved string end up wherever the moves
                    // leave them.
                    var col = gv.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == colonne[i]);
                    if (col != null)
                    {
                        int currentIndex = gv.Columns.IndexOf(col);
                        // Moving in the order 0, 1, 2... puts each found column at position i.
                        // With duplicate headers, only the first match is moved.
                        if (currentIndex != i && !(currentIndex < 0))
                            gv.Columns.Move(currentIndex, i);
                    }
                }
            }
        }
    }
}
