using System;
using System.Linq;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Controlli;
using Microsoft.Win32;
using System.Windows.Threading;
using System.Net.Mail;
using Libreria;
using Main;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {

        #region importazione
        public void ImportTabella()
        {
            FunzioniExcel foglio = null;
            string colonnaini = string.Empty;
            string colonnafin = string.Empty;
            int riga = 0;
            string Codice = string.Empty;
            string Descrizione = string.Empty;
            string CodiceParent = string.Empty;

            switch (TipoTabella)
            {

                case "TA01":
                    {
                        // The stored rows of this type are deleted before the spreadsheet is even
                        // opened. If the file cannot be opened or a row fails to convert, the
                        // table stays empty or half filled until a later import completes.
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        // Data starts at row 4; the rows above it are headings in the sheet.
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA01_TabellaTipirichiesta.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            // The loop stops at the first row whose first column in the range is
                            // empty. A blank row in the middle of the sheet silently ends the
                            // import, and every row below it is never read. Cells are read with
                            // indices starting at 1, so [1, 1] is the first column of the range on
                            // the current row.
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                // The second column must hold a value on every row that has a
                                // code, because bridator ToString is called without a null check.
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA01";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                // The cursor is reset only on this normal exit. An exception while
                                // reading leaves the wait cursor and an open workbook.
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA03":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA03_tabella_uffici_12_2014.xls");
                        // This sheet has two more heading rows than the others, so data starts at
                        // row 6.
                        riga = 6;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA03";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA05":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA05- Tabella Tipi documento_17052018.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // The range runs B..E, so [1, 3] and [1, 4] are columns D and E. A
                            // flag is set only when the cell holds "X" after trimming. Any other
                            // text leaves the flag unset.
                            colonnafin = "E" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA05";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 3] != null && valori[1, 3].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA06":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA06_tabella_paesi.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA06";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA07":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA07 - Tabella Tipi movimentazione.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA07";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA15":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA15 - Tabella Tipi registro - prodotto.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA15";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                // After the last sheet row, a fixed "Z" row is added that the
                                // spreadsheet does not contain. It is written after the sheet
                                // rows, and it is written again on every import because the delete
                                // above removes it.
                                foglio.Close();
                                var contrassegni = new Tabelleaccise();
                                contrassegni.TipoTabelle = "TA15";
                                contrassegni.Codice = "Z";
                                contrassegni.Descrizione = "Contrassegni";
                                DataAccess.Accise.AggiornaTabelleaccise(contrassegni);
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA16":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA16 - Tabella Tipi stoccaggio alcoli.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA16";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA17":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA17 - Tabella Tipi record.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "D" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();
                                string DescrizioneAggiuntiva = valori[1, 3].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA17";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                record.DescrizioneAggiuntiva = DescrizioneAggiuntiva;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA20":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA20 20180131.xlsx");
                        // This holds the Id of the latest group row. Detail rows that come before
                        // any group row get 0 as their parent.
                        int Idparente = 0;
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "A" + riga.ToString();
                            colonnafin = "L" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();
                                CodiceParent = string.Empty;
                                if (valori[1, 9] != null)
                                    CodiceParent = valori[1, 9].ToString(); // Um

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA20";
                                if (string.IsNullOrEmpty(CodiceParent))
                                {
                                    record.Codice = Codice;
                                    record.Descrizione = Descrizione;
                                    DataAccess.Accise.AggiornaTabelleaccise(record);
                                    // This relies on the save filling in record.Id. Every
                                    // following detail row is attached to this group until the
                                    // next group row appears.
                                    Idparente = record.Id;
                                }
                                else
                                {
                                    // A detail row gets a code built by joining the trimmed
                                    // columns C, D, E and F, and empty cells are skipped. For
                                    // example "A ", "12" and an empty cell give "A12". The code
                                    // read from column A is discarded here.
                                    Codice = string.Empty;
                                    if (valori[1, 3] != null)
                                    {
                                        record.Cpa = valori[1, 3].ToString();
                                        Codice += record.Cpa.Trim();
                                    }
                                    if (valori[1, 4] != null)
                                    {
                                        record.Nc = valori[1, 4].ToString();
                                        Codice += record.Nc.Trim();
                                    }
                                    if (valori[1, 5] != null)
                                    {
                                        record.Taric = valori[1, 5].ToString();
                                        Codice += record.Taric.Trim();
                                    }
                                    if (valori[1, 6] != null)
                                    {
                                        record.Cadd = valori[1, 6].ToString();
                                        Codice += record.Cadd.Trim();
                                    }
                                    record.Codice = Codice;
                                    // Column G gives the description and column B is the fallback.
                                    // Column H, when present, is appended after " - ".
                                    if (valori[1, 7] == null)
                                        record.Descrizione = valori[1, 2].ToString();
                                    else
                                        record.Descrizione = valori[1, 7].ToString();
                                    if (valori[1, 8] != null)
                                        record.Descrizione = record.Descrizione + " - " + valori[1, 8].ToString();
                                    if (valori[1, 9] != null)
                                        record.Um = valori[1, 9].ToString();
                                    if (valori[1, 10] != null)
                                        record.Capitolo = valori[1, 10].ToString();
                                    if (valori[1, 11] != null)
                                    {
                                        string data = valori[1, 11].ToString();
                                        // The text is read by position, so it must have the form
                                        // dd/MM/yyyy. Characters 0-1 are the day, 3-4 the month
                                        // and 6-9 the year. Any other layout throws or gives a
                                        // wrong date.
                                        record.ValiditaDal = new DateTime(Convert.ToInt32(data.Substring(6, 4)), Convert.ToInt32(data.Substring(3, 2)), Convert.ToInt32(data.Substring(0, 2)));
                                    }
                                    if (valori[1, 12] != null)
                                    {
                                        string data = valori[1, 12].ToString();
                                        record.ValiditaAl = new DateTime(Convert.ToInt32(data.Substring(6, 4)), Convert.ToInt32(data.Substring(3, 2)), Convert.ToInt32(data.Substring(0, 2)));
                                    }
                                    // Detail rows always get a parent id. Group rows never have
                                    // one set, which is what makes them roots for CaricaTreeView.
                                    record.IdParent = Idparente;

                                    DataAccess.Accise.AggiornaTabelleaccise(record);
                                }

                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA21C": //CARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA21 - Tabella Causali di movimentazione (Carico)v08-07-10.xls");
                        riga = 4;
                        while (true)
                        {
                            // This sheet's codes are in column C, not B. The range C..F puts the
                            // flags in columns E and F ([1, 3] and [1, 4]).
                            colonnaini = "C" + riga.ToString();
                            colonnafin = "F" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA21C";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 3] != null && valori[1, 3].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA21S": //SCARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA21(S) - Tabella Causali di movimentazione (Scarico) v08-07-10.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // The range B..F has the description in C, and the flags are read from
                            // columns E and F ([1, 4] and [1, 5]). Column D is skipped.
                            colonnafin = "F" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA21S";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 5] != null && valori[1, 5].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA22":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA22 - Tabella Posizioni fiscali v16-12-2008.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA22";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA23":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA23 - Tabella Tipi contrassegno.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA23";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA24":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA24 - Tabella Tagli contrassegni.xls");
                        // Data starts at row 5.
                        riga = 5;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "E" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                // The numeric cell becomes a code of at least two digits, so 5
                                // gives "05" and 12 gives "12". The description keeps the cell's
                                // raw text.
                                int app = Convert.ToInt32(valori[1, 1]);
                                Codice = app.ToString("00");
                                Descrizione = valori[1, 1].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA24";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                // These columns must hold numbers. Convert.ToDecimal parses the
                                // text with the current culture, so the decimal separator has to
                                // match it.
                                record.TagliaDa = Convert.ToDecimal(valori[1, 2].ToString());
                                record.TagliaA = Convert.ToDecimal(valori[1, 3].ToString());
                                record.Valore = Convert.ToDecimal(valori[1, 4].ToString());
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA25C": //CARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA25 - Tabella Causali di carico contrassegni_22-08-2016.xlsx");
                        riga = 5;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // The range B..K puts the description in column D ([1, 3]). The flags
                            // are in column G ([1, 6]) and column J ([1, 9]).
                            colonnafin = "K" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 3].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA25C";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 6] != null && valori[1, 6].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 9] != null && valori[1, 9].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA25S": //Scarico
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA25 - Tabella causali di scarico contrassegni_05_01_2017.xlsx");
                        // Data starts at row 3. The range B..M puts the description in column F
                        // ([1, 5]). The flags are in column I ([1, 8]) and column K ([1, 10]).
                        riga = 3;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "M" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 5].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA25S";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 8] != null && valori[1, 8].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 10] != null && valori[1, 10].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                // An unrecognised table type imports nothing, but the list is still refreshed
                // below.
                default:
                    {
                        break;
                    }

            }
            // Reloads the displayed rows so they match what was just written, including rows
            // removed by the delete.
            VisualizzaTabella();
        }

        /// <summary>
        /// Lets the user edit which stamp types one size row is compatible with, then saves the
        /// change.
        /// </summary>
        public void CompatibilitaTaglio(Tabelleaccise tabella)
        {
            // The row is looked up in the list already loaded. First throws if the list no longer
            // holds that Id.
            Tabelleaccise r = TabellaAccise.First(x => x.Id == tabella.Id);

            InputBox imp = new InputBox("Compatibilità", TipoTexbox.Testo, 4);
            imp.Valore = r.CompatibilitaTipoContrassegno;
            imp.ShowDialog();

            // An empty entry leaves the stored value unchanged, so this dialog cannot clear the
            // field.
            if (!string.IsNullOrEmpty(imp.Valore.ToString()))
            {
                r.CompatibilitaTipoContrassegno = imp.Valore.ToString();
                DataAccess.Accise.AggiornaTabelleaccise(r);
            }
        }

        #endregion
        /// <summary>
        /// Rebuilds the tree of main product groups from the loaded rows. Only rows with no parent
        /// become top-level nodes.
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreeGruppiMerceologici)
        {
            // The old nodes are cleared first; otherwise every call would add the groups again.
            TreeGruppiMerceologici.Items.Clear();

            var gruppiprincipali = from o in TabellaAccise where o.IdParent == null orderby o.Id select o;

            foreach (var item in gruppiprincipali)
            {
                // Rows with Id 0 are skipped and never get a node.
                if (item.Id != 0)
                {
                    TreeViewItem Tree = new TreeViewItem();
                    // A WPF element name must start with a letter or underscore, so the numeric Id
                    // gets a prefix.
                    Tree.Name = "Tree" + item.Id.ToString();
                    Tree.Header = item.Descrizione;
                    Tree.IsExpanded = true;
                    // Child nodes are attached before the node is added to the tree.
                    treenodi(Tree, item.Id);
                    TreeGruppiMerceologici.Items.Add(Tree);
                }
            }
        }
    }
}
