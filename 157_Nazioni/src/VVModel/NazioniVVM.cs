/*
 * Serves the Nazioni list to the bound view and carries out its actions. The constructor takes the
 * list from NazioniProvider.GetNazioni, so the view and the provider share one collection.
 * StringaVaiA holds the text typed for the go-to search that GetNazione performs.
 * AggiornaCodiceErario asks for a new value in an InputBox, saves it through the provider and then
 * refreshes the matching list entry. ImportaLingue reads up to two xlsx sheets chosen by the user
 * and inserts or updates lingue rows, saving after each row.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Nazioni.DataAccess;
using Nazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace Nazioni.VVModel
{
    public class NazioniVVM : INotifyPropertyChanged
    {
        NazioniProvider provider;
        /// <summary>
        /// The setter raises PropertyChanged so a bound view picks up a replaced collection;
        /// changes inside the collection are reported by ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Nazioni.Model.Nazioni> ListaNazioni
        {
            get { return listaNazioni; }
            set
            {
                listaNazioni = value;
                OnPropertyChanged("ListaNazioni");
            }
        }

        ObservableCollection<Nazioni.Model.Nazioni> listaNazioni =null;
        public event PropertyChangedEventHandler PropertyChanged;

        public string StringaVaiA { get; set; }
        public NazioniVVM(NazioniProvider provider)
        {
            this.provider = provider;
            ListaNazioni = this.provider.GetNazioni();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal Nazioni.Model.Nazioni GetNazione()
        {
            // Matches the start of Descrizione without regard to case and returns the first hit in
            // list order, or null; for example, typing "ar" matches a Descrizione starting with
            // "AR" or "Ar".
            return ListaNazioni.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
        }

        internal void AggiornaCodiceErario(Nazioni.Model.Nazioni nazione)
        {
            InputBox box = new InputBox("Codice erario", TipoTexbox.Int, 3);
            box.ShowDialog();
            // An empty entry cancels the update before the database is touched.
            if (box == null || string.IsNullOrEmpty(box.Valore.ToString()))
                return;

            // Valore is unboxed to int here, and the provider later narrows it to short.
            int val = (int)box.Valore;
            provider.AggiornaCodiceErario(val, nazione);
            // Nazioni raises no change notifications, so the entry is removed and reinserted at
            // the same index; the remove and add events of the ObservableCollection make the bound
            // list redraw the row with the new CodiceErario.
            var bubu = ListaNazioni.First(x => x.CodiceCatastale == nazione.CodiceCatastale);
            int indice = ListaNazioni.IndexOf(bubu);
            ListaNazioni.RemoveAt(indice);
            bubu.CodiceErario = (short)val;
            ListaNazioni.Insert(indice, bubu);   

        }

        internal void ImportaLingue()
        {
            
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                string[] stringhe; string nomefile;
                int riga = 0; 
                // Only the first path returned by Varie.SceltaFile is used; a null result or an
                // empty first path ends the import before anything is read.
                stringhe = Varie.SceltaFile("\\\\server.example\\ESTERNO\\archivio\\lingue", "xlsx");
                if (stringhe==null || string.IsNullOrEmpty(stringhe[0]))
                    return;
                
                Mouse.OverrideCursor = Cursors.Wait;
                nomefile = stringhe[0];
                // Rows are read from row 2 downward until the first empty cell in column B.
                riga = 2;
                FunzioniExcel excel = new FunzioniExcel(nomefile);
                excel.CambiaFoglio(1);
                while (true)
                {
                    bool flg = false;
                    var v = excel.LeggiCella("B" + riga.ToString());
                    if (v == null || string.IsNullOrEmpty(v.ToString()))
                    {
                        break;
                    }
                    string codice = v.ToString();
                    // Column B is the CodiceISO1 key: an existing lingue row with that code is
                    // updated, and otherwise a new row is created and flagged to be added.
                    lingue l = ctx.lingue.FirstOrDefault(x => x.CodiceISO1 == codice);
                    if (l == null)
                    {
                        l = new lingue();
                        l.CodiceISO1 = v.ToString();
                        flg = true;
                    }
                    // Column A gives Descrizione and column C gives CodiceISO2, overwriting any
                    // existing values.
                    l.Descrizione = excel.LeggiCella("A" + riga.ToString()).ToString();
                    l.CodiceISO2 = excel.LeggiCella("C" + riga.ToString()).ToString();
                    if (flg)
                        ctx.lingue.Add(l);
                    // SaveChanges runs once per row, so rows already handled stay saved if a later
                    // row fails.
                    ctx.SaveChanges();
                    riga++;
                }
                excel.Close();
                Mouse.OverrideCursor = Cursors.Arrow;
                // A second, optional file may then be chosen; cancelling this choice keeps the
                // changes from the first pass.
                stringhe = Varie.SceltaFile("\\\\server.example\\ESTERNO\\archivio\\lingue", "xlsx");
                if (stringhe!=null && !string.IsNullOrEmpty(stringhe[0]))
                {
                    Mouse.OverrideCursor = Cursors.Wait;
                    nomefile = stringhe[0];
                    riga = 2;
                    excel = new FunzioniExcel(nomefile);
                    excel.CambiaFoglio(1);
                    while (true)
                    {
                        bool flg = false;
                        var v = excel.LeggiCella("A" + riga.ToString());
                        if (v == null || string.IsNullOrEmpty(v.ToString()))
                        {
                            break;
                        }
                        // In this sheet the key is the first three characters of column A, matched
                        // against CodiceISO2; for example, a cell holding "abcdef" gives "abc".
                        string codice= v.ToString().Substring(0,3);
                        var co = excel.LeggiCella("C" + riga.ToString());
                        // Rows with no value in column C are skipped, but riga still advances
                        // below.
                        if (co != null)
                        {
                            lingue l = ctx.lingue.FirstOrDefault(x => x.CodiceISO2 == codice);
                            if (l == null)
                            {
                                l = new lingue();
                                l.CodiceISO2 = codice;
                                // A new row starts with an empty CodiceISO1 so that column B can
                                // fill it.
                                l.CodiceISO1 = string.Empty;
                                flg = true;
                            }
                            var c1 = excel.LeggiCella("B" + riga.ToString());
                            // Column B fills CodiceISO1 only while it is empty, so codes set by
                            // the first pass are kept.
                            if (c1 != null && string.IsNullOrEmpty(l.CodiceISO1))
                                l.CodiceISO1 = c1.ToString();
                            // Columns C, D and E fill DescrizioneInglese, DescrizioneFrancese and
                            // DescrizioneTedesco; the last is set only when E has a value.
                            l.DescrizioneInglese = excel.LeggiCella("C" + riga.ToString()).ToString();
                            l.DescrizioneFrancese = excel.LeggiCella("D" + riga.ToString()).ToString();
                            var en = excel.LeggiCella("E" + riga.ToString());
                            if (en != null)
                                l.DescrizioneTedesco = excel.LeggiCella("E" + riga.ToString()).ToString();
                            // A language without a Descrizione, such as one created in this pass,
                            // takes DescrizioneInglese instead.
                            if (string.IsNullOrEmpty(l.Descrizione))
                                l.Descrizione = l.DescrizioneInglese;
                            if (flg)
                                ctx.lingue.Add(l);
                            ctx.SaveChanges();
                        }
                        riga++;
                    }
                    excel.Close();
                    Mouse.OverrideCursor = Cursors.Arrow;
                }

            }

        }
    }
}
