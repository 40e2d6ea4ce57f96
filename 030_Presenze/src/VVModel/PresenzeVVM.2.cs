using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Documents;
using System.Windows;
using System.Windows.Controls;
using System.Reflection;
using GestioneAnagrafica.Model;
using Presenze.DataAccess;
using Presenze.Model;
using Presenze.MatricePresenze;
using Libreria;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        public void StampaPresenze()
        {
            var doc = new FixedDocument();
            CorpoStampa(doc);
            PiedeStampa(doc);
        }

        public void StampaTuttiPresenze()
        {
            var swEuro = 1;
            // The period print (type 3) chooses employees over DataInizio to DataFine. The other
            // types use the current month's bounds.
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id != 3)
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            else
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizio, DataFine);
            // When an activity is selected, only employees with a variant for that activity are
            // kept.
            if (AttivitaCorrente != null)
            {
                var listadip = new ObservableCollection<Dipendenti>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    var recordvar = recorddip.DipendentiVarianti.FirstOrDefault(z => z.IdAziendeAttivita == AttivitaCorrente.Id);
                    if (recordvar != null)
                        listadip.Add(recorddip);
                }
                ListaDipendenti = listadip;
            }
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 1)//Ore giornaliere
            {
                var doc = new FixedDocument();
                // Every employee adds their page to one shared document, so the preview shows all
                // of them together.
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    CaricaPresenzeStampa();
                    CorpoStampa(doc);
                }
                PiedeStampa(doc);
            }
            else if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 2)//Ore orizzontali
            {
                var listapresenzeorarie = new ObservableCollection<StampaPresenzeH>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    CaricaPresenzeStampa();
                    // Ordine starts again at 0 for every employee, so it gives the row order
                    // within one employee only.
                    var ordine = 0;
                    if (ListaPresenze.Count() > 0)
                    {
                        foreach (Presenze.Model.Presenze recordpres in ListaPresenze)
                        {
                            // The employee's main row is found only by IdRapportoLavoro. Because
                            // it is created before any code row, the first match is always that
                            // main row and never a code row.
                            var recstampah = listapresenzeorarie.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto);
                            if (recstampah == null)
                            {
                                recstampah = new StampaPresenzeH();
                                recstampah.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                recstampah.Matricola = DipendenteCorrente.ProgressivoAssunzione;
                                recstampah.RagionprineVane = DipendenteCorrente.Nome;
                                ordine++;
                                recstampah.Ordine = ordine;
                                recstampah.Totali = 0;
                                listapresenzeorarie.Add(recstampah);
                            }
                            var giorno = recordpres.Data.Day;
                            // Each day's value goes into the property named "Giorno" plus the
                            // two-digit day, so the 15th writes Giorno15. StampaPresenzeH needs
                            // such a property for every day the loaded month can have, or
                            // GetProperty returns null and SetValue throws.
                            var propGio = recstampah.GetType().GetProperty("Giorno" + (giorno).ToString("00"));
                            // The day label swaps the two halves of the first four characters of
                            // Giorno. Giorno must be at least four characters long, or Substring
                            // throws.
                            propGio.SetValue(recstampah, recordpres.Giorno.Substring(2, 2) + " " + recordpres.Giorno.Substring(0, 2));
                            if (recordpres.Valore != 0)
                            {
                                var propVal = recstampah.GetType().GetProperty("Valore" + (giorno).ToString("00"));
                                propVal.SetValue(recstampah, recordpres.Valore);
                                recstampah.Totali = recstampah.Totali + recordpres.Valore;
                            }
                            foreach (var recordpresgest in recordpres.PresenzeGestioneCodici)
                            {
                                if (recordpresgest.CodicePresenza != null)
                                {
                                    // The code has to be in ListaPresenzecodici. If it is missing,
                                    // codpres is null and reading Descrizione or swInputOre
                                    // throws.
                                    var codpres = ListaPresenzecodici.FirstOrDefault(z => z.Id == recordpresgest.CodicePresenza.Id);
                                    // Each attendance code gets bridator own row for the employee,
                                    // keyed by IdRapportoLavoro and IdPresenzeCodice. Bridator label is
                                    // the code's description, so one employee can fill several
                                    // consecutive rows.
                                    recstampah = listapresenzeorarie.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.IdPresenzeCodice == recordpresgest.CodicePresenza.Id);
                                    if (recstampah == null)
                                    {
                                        recstampah = new StampaPresenzeH();
                                        recstampah.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                        recstampah.IdPresenzeCodice = recordpresgest.CodicePresenza.Id;
                                        recstampah.Matricola = DipendenteCorrente.ProgressivoAssunzione;
                                        recstampah.RagionprineVane = codpres.Descrizione;
                                        ordine++;
                                        recstampah.Ordine = ordine;
                                        recstampah.Totali = 0;
                                        listapresenzeorarie.Add(recstampah);
                                    }
                                    var propVal = recstampah.GetType().GetProperty("Valore" + (giorno).ToString("00"));
                                    // A code without hour input counts as one occurrence per day,
                                    // so bridator day cell shows 1. Bridator total goes up by swEuro, which
                                    // is always 1 here.
                                    if (!codpres.swInputOre)
                                    {
                                        propVal.SetValue(recstampah, (decimal)1);
                                        recstampah.Totali = recstampah.Totali + swEuro;
                                    }
                                    else
                                    {
                                        propVal.SetValue(recstampah, recordpresgest.Valore);
                                        recstampah.Totali = recstampah.Totali + recordpresgest.Valore;
                                    }
                                }
                            }
                        }
                        // A row with only IdRapportoLavoro set goes after each employee who has
                        // attendance, and prints as a blank line between employees in the report.
                        var recstampavuoto = new StampaPresenzeH();
                        recstampavuoto.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                        listapresenzeorarie.Add(recstampavuoto);
                    }
                }

                var listaparametri = new List<Main.ParametriReport>();
                Main.ParametriReport pars;

                var intpag = "Azienda " + AziendaCorrente.RagionprineVane;
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione"; pars.Valore = intpag; listaparametri.Add(pars);
                intpag = "Stampe presenze " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione1"; pars.Valore = intpag; listaparametri.Add(pars);

                var dialog = new Main.ElsatixRepo("Presenze", listapresenzeorarie, "PresenzeStampaH.rdlc", listaparametri);
                dialog.ShowDialog();
            }
            else if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 3)  // Periodi
            {
                var listaidcodici = new List<int>();
                var listapresenzestampa = new ObservableCollection<StampaPresenzeP>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    CaricaPresenzeStampa();
                    if (ListaPresenze.Count() > 0)
                    {
                        foreach (Presenze.Model.Presenze record in ListaPresenze)
                        {
                            // A day with ordinary hours of 0 gets no row from this step. It still
                            // gets one below if it has any codes.
                            if (record.Valore != 0)
                            {
                                var recstampap = listapresenzestampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == record.Data);
                                if (recstampap == null)
                                {
                                    recstampap = new StampaPresenzeP();
                                    recstampap.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                    recstampap.Giorno = record.Data;
                                    recstampap.Matricola = DipendenteCorrente.Matricola;
                                    recstampap.RagionprineVane = DipendenteCorrente.Nome + " (c.f." + DipendenteCorrente.CodiceFiscale + ")";
                                    listapresenzestampa.Add(recstampap);
                                }
                                // Valore00 collects the day's ordinary hours. Codes use slots 01
                                // and up, so the two never overlap.
                                recstampap.Valore00 = Libreria.FunzioniNumeriche.AggiungiValore(recstampap.Valore00, record.Valore);
                            }
                            foreach (var recordpresgest in record.PresenzeGestioneCodici)
                            {
                                // Every code that appears in the range gets a fixed column slot,
                                // in the order it is first met: the first code is Valore01, the
                                // second Valore02, and so on. The +1 below turns the zero-based
                                // index into that one-based suffix. Here CodicePresenza is not
                                // checked for null before Id is read.
                                var posizione = listaidcodici.IndexOf(recordpresgest.CodicePresenza.Id);
                                if (posizione < 0)
                                {
                                    listaidcodici.Add(recordpresgest.CodicePresenza.Id);
                                    posizione = listaidcodici.IndexOf(recordpresgest.CodicePresenza.Id);
                                }
                                posizione++;
                                var recstampap = listapresenzestampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == record.Data);
                                if (recstampap == null)
                                {
                                    recstampap = new StampaPresenzeP();
                                    recstampap.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                    recstampap.Giorno = record.Data;
                                    recstampap.Matricola = DipendenteCorrente.Matricola;
                                    recstampap.RagionprineVane = DipendenteCorrente.Nome + " (c.f." + DipendenteCorrente.CodiceFiscale + ")";
                                    listapresenzestampa.Add(recstampap);
                                }
                                // The column is a property named "Valore" plus the two-digit slot.
                                // Only 26 code headers are passed to the report, so a 27th
                                // distinct code would ask for Valore27.
                                var valprec = (decimal?)recstampap.GetType().GetProperty("Valore" + (posizione).ToString("00")).GetValue(recstampap);
                                // A code without hour input is counted as 1 per day. This also
                                // overwrites Valore on the loaded PresenzeGestioneCodici record
                                // itself.
                                if (!recordpresgest.CodicePresenza.swInputOre)
                                    recordpresgest.Valore = 1;
                                valprec = Libreria.FunzioniNumeriche.AggiungiValore(valprec, recordpresgest.Valore);
                                recstampap.GetType().GetProperty("Valore" + (posizione).ToString("00")).SetValue(recstampap, valprec);
                            }
                        }
                    }
                }

                var listaparametri = new List<Main.ParametriReport>();
                Main.ParametriReport pars;

                var intpag = "Azienda " + AziendaCorrente.RagionprineVane;
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione"; pars.Valore = intpag; listaparametri.Add(pars);
                intpag = "Stampe valori presenza dal " + DataInizio.ToShortDateString() + " " + DataFine.ToShortDateString();
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione1"; pars.Valore = intpag; listaparametri.Add(pars);
                // Exactly 26 header parameters Codice01 to Codice26 are always sent. Slots with no
                // code get an empty string, so the report always finds every parameter it expects.
                for (var k = 1; k <= 26; k++)
                {
                    var codice = string.Empty;
                    if (k <= listaidcodici.Count())
                    {
                        var codpres = ListaPresenzecodici.First(x => x.Id == listaidcodici[k - 1]);
                        codice = codpres.Codice;
                    }
                    pars = new Main.ParametriReport(); pars.Nome = "Codice" + (k).ToString("00"); pars.Valore = codice; listaparametri.Add(pars);
                }
                var dialog = new Main.ElsatixRepo("Presenze", listapresenzestampa, "PresenzeStampaPeriodo.rdlc", listaparametri);
                dialog.ShowDialog();
            }
        }

        private void CorpoStampa(FixedDocument doc)
        {
            // An employee with no attendance adds no page.
            if (ListaPresenze.Count() == 0)
                return;
            var listapresenze = new List<Presenze.Model.StampaPresenze>();
            foreach (Presenze.Model.Presenze record in ListaPresenze)
            {
                var recordnuovo = new StampaPresenze();
                // Every attendance record adds an "ORD" entry holding the ordinary hours, even
                // when they are 0.
                recordnuovo.Codice = "ORD";
                recordnuovo.Data = record.Data;
                recordnuovo.OreGiorni = record.Valore;
                listapresenze.Add(recordnuovo);
                foreach (var recordsqs in record.PresenzeGestioneCodici)
                {
                    if (recordsqs.CodicePresenza != null)
                    {
                        recordnuovo = new StampaPresenze();
                        recordnuovo.Codice = recordsqs.CodicePresenza.Codice;
                        recordnuovo.Data = record.Data;
                        if (!FunzioniNumeriche.IsNullOrZero(recordsqs.Valore))
                            recordnuovo.OreGiorni = recordsqs.Valore.Value;
                        else
                            recordnuovo.OreGiorni = 0;
                        // A code with no value, or a value of 0, counts as 1, so that a day-type
                        // code still shows up in the sheet.
                        if (recordnuovo.OreGiorni == 0)
                            recordnuovo.OreGiorni = 1;
                        listapresenze.Add(recordnuovo);
                    }
                }
            }

            // Grouping on date, code and value together only removes exact duplicates. The same
            // code on the same day with two different values stays as two entries, and the matrix
            // cell then shows only the first one.
            var query = (from o in listapresenze
                         group o by new { o.Data, o.Codice, o.OreGiorni }
                             into g
                         select new StampaPresenze()
                         {
                             Data = g.Key.Data,
                             Codice = g.Key.Codice,
                             OreGiorni = g.Key.OreGiorni
                         });
            StampaGiorni = query.ToList();
            ListaPresenzeDataMatrix = CreaMatrice(StampaGiorni);
            IntestaMeseAnnoStampaPresenze = InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();

            var u = new UCPresenzeStampa();
            // The page is bound to a copy, so the next employee loaded into this view model does
            // not change pages already built.
            u.DataContext = this.Clone();
            u.borderstampa.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
            u.borderstampa.VerticalAlignment = VerticalAlignment.Top;
            u.Padding = new Thickness(15);
            var page = new FixedPage();
            page.Children.Add(u);
            var content = new PageContent();
            content.Child = page;
            doc.Pages.Add(content);
        }
        private DatiMatrice CreaMatrice(IEnumerable<Presenze.Model.StampaPresenze> listapresenze)
        {
            var result = new DatiMatrice() { Colonne = new List<ColonneMatrice>(), Righe = new List<object[]>() };

            result.Colonne.Add(new ColonneMatrice() { Name = "Data" });
            // There is one column per distinct code, in the order codes first appear. Column 0 is
            // the date.
            var listacodici = listapresenze.Select(o => new { o.Codice }).Distinct();
            foreach (var o in listacodici)
                result.Colonne.Add(new ColonneMatrice() { Name = o.Codice });

            var numerocolonne = listacodici.Count();

            var numgiorni = DateTime.DaysInMonth(AnnoCorrente, MeseCorrente);
            for (var numgiorno = 1; numgiorno <= numgiorni; numgiorno++)
            {
                var dtcorrente = new DateTime(AnnoCorrente, MeseCorrente, numgiorno);
                var oggetto = new object[numerocolonne + 1];
                // The day label is the two-digit day followed by the first three characters of the
                // weekday name.
                oggetto[0] = numgiorno.ToString("00") + InfoGlobali.GiornoSettimana(dtcorrente).Substring(0, 3);
                for (var k = 1; k <= numerocolonne; k++)
                {
                    // A day with no entry for a code gets FirstOrDefault's 0, not null.
                    var valore = listapresenze.Where(o => o.Data == dtcorrente && o.Codice == result.Colonne[k].Name).Select(o => o.OreGiorni).FirstOrDefault();
                    oggetto[k] = valore;
                }
                result.Righe.Add(oggetto);
            }
            var oggettototali = new object[numerocolonne + 1];
            oggettototali[0] = "Totali";
            for (var k = 1; k <= numerocolonne; k++)
            {
                // The total for each column adds every entry for that code across the month.
                var totalericerca = listapresenze.Where(o => o.Codice == result.Colonne[k].Name).Select(o => o.OreGiorni).Sum();
                decimal sommatot = default(decimal);
                if (oggettototali[k] != null)
                    sommatot = (decimal)oggettototali[k];
                oggettototali[k] = sommatot + totalericerca;
            }
            result.Righe.Add(oggettototali);

            // When there are fewer than 5 codes, empty columns are added so the layout gets some
            // minimum width. The count is not exactly 5-n: (5-n)×n columns are added, so with 2
            // codes that makes 3×2 = 6 empty columns.
            if (numerocolonne < 5)
            {
                for (int nc = numerocolonne; nc < 5; nc++)
                {
                    foreach (var o in listacodici)
                        result.Colonne.Add(new ColonneMatrice() { Name = string.Empty });
                }
            }

            return result;
        }
        private void PiedeStampa(FixedDocument doc)
        {
            var dialog = new Window();
            var viewer = new DocumentViewer();
            viewer.Document = doc;
            dialog.Title = InfoGlobali.TitoloMessaggio;
            dialog.Content = viewer;
            // The preview is modal, so printing returns only after the window is closed.
            dialog.ShowDialog();
            dialog.Close();
        }
    }
}
