using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using Libreria;
using GestioneAnagrafica.Model;
using Presenze.DataAccess;
using Microsoft.Win32;
using System.IO;
using Presenze.Model;
using System.Windows;
using Presenze.Admin;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        #region Metodi
        #region MenuPresenze
        public void PeriodoPresenze()
        {
            PresenzeDatiPeriodoCorrente = new PresenzeDatiPeriodo();
            PresenzeDatiPeriodoCorrente.CodiciPresenze = new ObservableCollection<Presenzecodici>();
            // This replaces the collection created just above, so the dialog shows the shared code
            // list itself.
            PresenzeDatiPeriodoCorrente.CodiciPresenze = ListaPresenzecodici;
            PresenzeDatiPeriodoCorrente.swNonLavorativi = true;
            PresenzeDatiPeriodoCorrente.swScalaOrdinarie = true;
            WPresenzePeriodo finestra = new WPresenzePeriodo();
            finestra.DataContext = PresenzeDatiPeriodoCorrente;
            bool dr = finestra.ShowDialog().Value;
            finestra.Close();
            if (!dr) return;
            #region Controlli

            if (PresenzeDatiPeriodoCorrente.Dal == 0 || PresenzeDatiPeriodoCorrente.Al == 0)
            {
                MessageBox.Show("Verificare i periodi inseriti", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (PresenzeDatiPeriodoCorrente.Dal > PresenzeDatiPeriodoCorrente.Al)
            {
                MessageBox.Show("Il periodo di fine non può essere maggiore del periodo di inizio", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (PresenzeDatiPeriodoCorrente.CodicePresenza == null)
            {
                MessageBox.Show("Bisogna inserire un codice presenza", InfoGlobali.TitoloMessaggio);
                return;
            }

            #endregion
            bool aggiorna = true;
            DateTime datacorrente;
            // An end day past the month is clamped to the month's last day. The start day is not
            // clamped; if it is past the month's end, the loop simply does not run.
            if (PresenzeDatiPeriodoCorrente.Al > DateTime.DaysInMonth(datainiziomese.Year, datainiziomese.Month)) PresenzeDatiPeriodoCorrente.Al = DateTime.DaysInMonth(datainiziomese.Year, datainiziomese.Month);
            for (int i = PresenzeDatiPeriodoCorrente.Dal; i <= PresenzeDatiPeriodoCorrente.Al; i++)
            {
                aggiorna = true;
                datacorrente = new DateTime(datainiziomese.Year, datainiziomese.Month, i);
                if (datacorrente.DayOfWeek == DayOfWeek.Sunday && PresenzeDatiPeriodoCorrente.swDomenica) aggiorna = false;
                if (datacorrente.DayOfWeek == DayOfWeek.Saturday && PresenzeDatiPeriodoCorrente.swSabato) aggiorna = false;
                DipendentiOreGiorno tipoorario = provider.CercaDipendentiVarianti(DipendenteCorrente, datacorrente);
                if (PresenzeDatiPeriodoCorrente.swNonLavorativi)
                {
                    switch (tipoorario.TipoOrarioSettimanale)
                    {
                        // A "5" schedule rests on Saturday and Sunday. A "6" schedule rests on the
                        // single DayOfWeek number stored in GiornoRiposo (0 = Sunday); when that
                        // value is absent it defaults to 0.
                        case "5": if (datacorrente.DayOfWeek == DayOfWeek.Sunday || datacorrente.DayOfWeek == DayOfWeek.Saturday) aggiorna = false; break;
                        case "6":
                            int NumGiornoRiposo = 0;
                            if (tipoorario.GiornoRiposo.HasValue) NumGiornoRiposo = tipoorario.GiornoRiposo.Value;
                            if ((ushort)datacorrente.DayOfWeek == NumGiornoRiposo) aggiorna = false;
                            break;
                        case "A":
                            // For an "A" schedule, the day is skipped when the employee's daily
                            // hours for that date are 0.
                            if (LibreriaPaghe.Varie.OreGiornaliere((dynamic)tipoorario, datacorrente) == 0) aggiorna = false;
                            break;
                    }
                }
                Presenze.Model.Presenze dp = (from z in ListaPresenze where z.Data == datacorrente select z).FirstOrDefault();
                // Days with no attendance row, or with no ordinary hours left, are never changed.
                if (dp == null || dp.Valore == 0) aggiorna = false;
                if (aggiorna)
                {
                    foreach (PresenzeGestioneCodici item in dp.PresenzeGestioneCodici)
                    {
                        // The code goes into the first free slot or into the slot already holding
                        // this code; the loop breaks there. If no slot qualifies, no slot changes,
                        // but the ordinary hours may still be reduced below.
                        if (item.CodicePresenza == null || item.CodicePresenza.Id == PresenzeDatiPeriodoCorrente.CodicePresenza.Id)
                        {
                            item.CodicePresenza = PresenzeDatiPeriodoCorrente.CodicePresenza;
                            if (PresenzeDatiPeriodoCorrente.CodicePresenza.swInputOre)
                            {
                                // The entered value is used when it is non-zero; otherwise the
                                // day's ordinary hours are used.
                                if (PresenzeDatiPeriodoCorrente.Valore != null && PresenzeDatiPeriodoCorrente.Valore != 0) item.Valore = PresenzeDatiPeriodoCorrente.Valore.Value;
                                else item.Valore = dp.Valore;
                            }
                            break;
                        }
                    }
                    if (PresenzeDatiPeriodoCorrente.swScalaOrdinarie)
                    {
                        // Only code types 1 to 19 reduce ordinary hours: to zero for codes without
                        // hours input, or by the entered value. A blank entered value leaves the
                        // hours unchanged, and nothing stops the result from going negative.
                        if (PresenzeDatiPeriodoCorrente.CodicePresenza.Tipo > 0 && PresenzeDatiPeriodoCorrente.CodicePresenza.Tipo < 20)
                        {
                            if (!PresenzeDatiPeriodoCorrente.CodicePresenza.swInputOre) dp.Valore = 0;
                            else
                            {
                                if (PresenzeDatiPeriodoCorrente.Valore != null && PresenzeDatiPeriodoCorrente.Valore != 0) dp.Valore -= PresenzeDatiPeriodoCorrente.Valore.Value;
                            }
                        }
                    }
                    ListaTotali =  CalcolaTotali(ListaPresenze);
                }
            }
        }
        #endregion
        #region Acquisizione
        public void ImportaPresenze()
        {
            // The import runs on a separate thread. It opens bridator own file dialog and message boxes
            // from there.
            Thread thr = new Thread(() =>
            {
                ImportaPresenzeThread();
            });
            thr.Start();
        }

        public void ImportaPresenzeThread()
        {
            
            //Open document 
            OpenFileDialog openFileDialogIns = new OpenFileDialog();
            openFileDialogIns.DefaultExt = "*.*";
            openFileDialogIns.Filter = "All documents (.)|*.*";
            bool? resultIns = openFileDialogIns.ShowDialog();
            if (!resultIns == true) return;
            
            if (!File.Exists(openFileDialogIns.FileName)) return;
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            try
            {
                int identificativo = 0;
                int codicesede = 0;
                string rigatransito = string.Empty;
                int codiceazienda;
                int anno = 0;
                int mese = 0;

                using (StreamReader reader = new StreamReader(openFileDialogIns.FileName))
                {
                    rigatransito = reader.ReadLine();
                    codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                    anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                    mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                }
                if (anno != AnnoCorrente || mese != MeseCorrente)
                {
                    MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (codiceazienda != AziendaCorrente.Codice)
                {
                    MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                IEnumerable<Dipendenti> dipendente = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                ObservableCollection<PresenzeImport> lstpresenze = new ObservableCollection<PresenzeImport>();
                decimal totaleore = 0;
                string codicepresenza = string.Empty;
                int idcedolino = 0;
                int IdAttivita = 0;
                using (StreamReader testo = new StreamReader(openFileDialogIns.FileName))
                {
                    string tutto = testo.ReadToEnd();
                    string[] righe = tutto.Split(Environment.NewLine);
                    // For this licence, rows are split on a bare line feed instead of the platform
                    // newline. Each "\n" is first replaced by a marker, then split on that marker.
                    if (InfoGlobali.LicenzaUso == "924") righe = tutto.Replace("\n", "<br />").Split("<br />");
                    foreach (string riga in righe)
                    {
                        // Blank rows, such as the one left by a trailing newline, are skipped. Any
                        // other row shorter than 24 characters throws, and the catch below ends
                        // the whole import.
                        if (riga == "") continue;
                        {
                            RigaStato = riga;
                            rigatransito = riga;
                            codiceazienda = Convert.ToInt32(riga.Substring(0, 4));
                            codicesede = Convert.ToInt32(riga.Substring(4, 2));
                            identificativo = Convert.ToInt32(riga.Substring(6, 4));
                            anno = Convert.ToInt32(riga.Substring(10, 4));
                            mese = Convert.ToInt32(riga.Substring(14, 2));
                            int giorno = Convert.ToInt32(riga.Substring(16, 2));
                            totaleore = 0;
                            // The header hours are read as units at offset 18 (3 digits) plus
                            // hundredths at offset 22 (2 digits); position 21 is skipped. For
                            // example, "008" and "50" give 8.50. If either field is blank the
                            // total stays 0.
                            if (!string.IsNullOrEmpty(riga.Substring(18, 3).Trim()) && !string.IsNullOrEmpty(riga.Substring(22, 2).Trim()))
                                totaleore = Convert.ToDecimal(riga.Substring(18, 3)) + (Convert.ToDecimal(riga.Substring(22, 2)) / 100);
                            // A row with a zero company, site, employee, day, month or year is
                            // ignored. Both the month and the company are checked only against the
                            // first line of the file.
                            if (codiceazienda != 0 && codicesede != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                            {
                                // When several employment records share the same attendance
                                // identifier, the one with the latest hiring date is used.
                                Dipendenti datidipendente = dipendente.OrderByDescending(z => z.DataAssunzione).Where(z => z.IdentificativoPresenze == identificativo).FirstOrDefault();
                                if (datidipendente != null)
                                {
                                    PresenzeImport datipresenze = new PresenzeImport();
                                    datipresenze.Dipendente = new Dipendenti();
                                    datipresenze.Dipendente.IdRapporto = datidipendente.IdRapporto;
                                    datipresenze.Dipendente.DataInizio = datidipendente.DataInizio;
                                    datipresenze.Dipendente.DataFine = datidipendente.DataFine;
                                    datipresenze.PresenzaDettaglio = new Presenze.Model.Presenze();
                                    datipresenze.PresenzaDettaglio.IdRapportiLavoro = datipresenze.Dipendente.IdRapporto;
                                    datipresenze.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                    datipresenze.PresenzaDettaglio.Valore = totaleore;
                                    if (InfoGlobali.LicenzaUso == "422" && (codiceazienda == 247 || codiceazienda == 655))
                                    {
                                        // This path requires an activity whose code matches the
                                        // site. If none matches, FirstOrDefault returns null and
                                        // the import stops with an exception.
                                        IdAttivita = (from z in ListaAttivita where z.Codice == codicesede select z).FirstOrDefault().Id;
                                        idcedolino = provider.CercaCedolino(codiceazienda, IdAttivita, anno, mese, datidipendente.IdRapporto);
                                        datipresenze.PresenzaDettaglio.IdCedolini = idcedolino;
                                    }
                                    datipresenze.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                    // Everything after the 24-character header is a run of
                                    // 9-character code groups: 3 for the code, then hours in
                                    // positions 3-5 and hundredths in 7-8 (position 6 is skipped).
                                    // A tail of 8 characters or fewer still yields bridator code, but
                                    // with zero hours.
                                    rigatransito = rigatransito.Substring(24, rigatransito.Length - 24);
                                    if (rigatransito.Length != 0)
                                    {
                                        while (rigatransito.Length != 0)
                                        {
                                            totaleore = 0;
                                            codicepresenza = rigatransito.Substring(0, 3);
                                            if (rigatransito.Length > 8)
                                            {
                                                if (!string.IsNullOrEmpty(rigatransito.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(7, 2).Trim()))
                                                    totaleore = Convert.ToDecimal(rigatransito.Substring(3, 3)) + (Convert.ToDecimal(rigatransito.Substring(7, 2)) / 100);
                                                rigatransito = rigatransito.Substring(9, rigatransito.Length - 9);
                                            }
                                            else rigatransito = "";
                                            // Codes not present in the payroll code list are
                                            // dropped without any message.
                                            Presenzecodici dpc = ListaPresenzecodici.Where(z => z.Codice == codicepresenza.Trim()).FirstOrDefault();
                                            if (dpc != null)
                                            {
                                                PresenzeGestioneCodici dp = new PresenzeGestioneCodici();
                                                dp.CodicePresenza = dpc;
                                                dp.Valore = totaleore;
                                                datipresenze.PresenzeCodici.Add(dp);
                                            }
                                        }
                                    }
                                    lstpresenze.Add(datipresenze);
                                }
                            }
                        }
                    }
                }
                if (lstpresenze.Count > 0)
                {
                    // Nothing is saved when no row matched a known employee, and no message is
                    // shown in that case.
                    provider.AggiornaPresenzeImport(lstpresenze);
                    MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                }
            }
            catch (Exception Ex)
            {
                MessageBox.Show(Ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }
        }
 
        #endregion
        #region Conversione
        internal void TrasformaTracciato()
        {
            bool interrotto = false;
            // The code mapping is read from the shared server folder before the file is chosen. If
            // that file is missing, the method throws here before any dialog is shown.
            string NomeFileTraduzioni = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\data\trascodifica.json";
            ObservableCollection<trascodifica> dati = new ObservableCollection<trascodifica>();
            string data;
            using (StreamReader rdr = new StreamReader(NomeFileTraduzioni))
            {
                data = rdr.ReadToEnd();
                dati = Newtonsoft.Json.JsonConvert.DeserializeObject<ObservableCollection<trascodifica>>(data);
            }
            bool modificato = false;
            //Open document 
            OpenFileDialog openFileDialogIns = new OpenFileDialog();
            openFileDialogIns.DefaultExt = " *.*";
            openFileDialogIns.Filter = "All documents (.)|*.*";
            bool? resultIns = openFileDialogIns.ShowDialog();
            if (!resultIns == true) return;
            
            if (!File.Exists(openFileDialogIns.FileName)) return;

            try
            {
                string rigatransito = string.Empty;
                int codiceazienda;
                int codicesede;
                int identificativo = 0;
                int anno = 0;
                int mese = 0;
                using (StreamReader reader = new StreamReader(openFileDialogIns.FileName))
                {
                    rigatransito = reader.ReadLine();
                    codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                    anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                    mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                }
                if (anno != AnnoCorrente || mese != MeseCorrente)
                {
                    MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (codiceazienda != AziendaCorrente.Codice)
                {
                    MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                string NomeFile = "ORARIO_AA1" + codiceazienda.ToString("0000") + "_" + mese.ToString("00") + anno.ToString("0000");
                NomeFile = Varie.SalvaFile(NomeFile, "TXT");
                StreamWriter writer = new StreamWriter(NomeFile);
                Presenze.Model.PresenzeImport Datipresenze = new Presenze.Model.PresenzeImport();
                int PeriodoManuale = 0;
                int NumeroCodici = 0;
                int OrePresenze = 0;
                int MinutiPresenze = 0;
                int OreTeoriche = 0;
                int MinutiTeorici = 0;
                decimal totaleore = 0;
                string Rigatraduzione = string.Empty;
                string codicepresenza = string.Empty;
                using (StreamReader Testo = new StreamReader(openFileDialogIns.FileName))
                {
                    string tutto = Testo.ReadToEnd();
                    string[] righe = tutto.Split(Environment.NewLine);
                    foreach (string riga in righe)
                    {
                        if (riga == "") continue;
                        {
                            rigatransito = riga;
                            RigaStato = rigatransito;
                            codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                            codicesede = Convert.ToInt32(rigatransito.Substring(4, 2));
                            identificativo = Convert.ToInt32(rigatransito.Substring(6, 4));
                            anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                            mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                            int giorno = Convert.ToInt32(rigatransito.Substring(16, 2));
                            NumeroCodici = 0;
                            OrePresenze = 0;
                            totaleore = 0;
                            MinutiPresenze = 0;
                            OreTeoriche = 0;
                            MinutiTeorici = 0;
                            Rigatraduzione = string.Empty;
                            if (!string.IsNullOrEmpty(rigatransito.Substring(18, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(22, 2).Trim()))
                            {
                                // NumeroCodici takes the whole-hours field, not a count of codes.
                                // It is written into the output record as three digits beside the
                                // minutes.
                                NumeroCodici = Convert.ToInt32(rigatransito.Substring(18, 3));
                                // The two-digit hundredths field is converted to minutes with
                                // integer division, so "50" gives 30 and "33" gives 19 (1980 /
                                // 100, truncated).
                                OrePresenze = Convert.ToInt32(rigatransito.Substring(22, 2)) * 60 / 100;
                                totaleore = Convert.ToDecimal(rigatransito.Substring(18, 3)) + (Convert.ToDecimal(rigatransito.Substring(22, 2)) / 100);
                            }
                            // Theoretical hours are looked up before the zero-field check, so a
                            // row that is later skipped still triggers the lookup.
                            provider.OreTeoriche(codiceazienda, identificativo, new DateTime(anno, mese, giorno), out OreTeoriche, out MinutiTeorici);
                            if (codiceazienda != 0 && codicesede != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                            {
                                // Rows are grouped by employee identifier, so the file must list
                                // each employee's rows together. When the identifier changes, the
                                // previous employee's monthly totals are written before a new
                                // accumulator starts.
                                if (PeriodoManuale != identificativo)
                                {
                                    // A PeriodoManuale of zero means no employee has been read
                                    // yet, so the first row writes no totals.
                                    if (PeriodoManuale != 0) ScriviTotaliMese(writer, codiceazienda, anno, mese, Datipresenze);
                                    Datipresenze = new Presenze.Model.PresenzeImport();
                                    PeriodoManuale = identificativo;
                                    Datipresenze.Dipendente = new Dipendenti();
                                    Datipresenze.Dipendente.IdentificativoPresenze = identificativo;
                                    Datipresenze.PresenzaDettaglio = new Presenze.Model.Presenze();
                                    Datipresenze.PresenzaDettaglio.IdRapportiLavoro = Datipresenze.Dipendente.IdRapporto;
                                    Datipresenze.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                    Datipresenze.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                }
                                Datipresenze.PresenzaDettaglio.Valore += totaleore;
                                Rigatraduzione = "AA1" + codiceazienda.ToString("0000") + "   " + identificativo.ToString("0000") + FunzioniStringhe.PadRight(16) + "1" + anno.ToString("0000") + mese.ToString("00");
                                Rigatraduzione = Rigatraduzione + anno.ToString("0000") + mese.ToString("00") + giorno.ToString("00") + FunzioniStringhe.PadRight(32, '0');
                                Rigatraduzione = Rigatraduzione + OreTeoriche.ToString("000") + MinutiTeorici.ToString("00");
                                Rigatraduzione = Rigatraduzione + NumeroCodici.ToString("000") + OrePresenze.ToString("00");
                                rigatransito = rigatransito.Substring(24, rigatransito.Length - 24);
                                int k = 0;
                                if (rigatransito.Length != 0)
                                {
                                    // The output record has exactly six code slots. Groups past
                                    // the sixth are neither read nor written, and the padding loop
                                    // below fills the unused slots.
                                    while (rigatransito.Length != 0 && k < 6)
                                    {
                                        k += 1;
                                        totaleore = 0;
                                        codicepresenza = rigatransito.Substring(0, 3).Trim();
                                        // Input codes are matched without regard to case. The code
                                        // that is substituted comes from the mapping's output
                                        // side.
                                        trascodifica record = dati.Where(x => x.VOCEINP.ToUpper() == codicepresenza.ToUpper()).FirstOrDefault();
                                        if (record != null)
                                        {
                                            codicepresenza = record.VOCEOUT;
                                        }
                                        else
                                        {
                                            WPFAggiungiCodicePresenza wacp = new WPFAggiungiCodicePresenza(dati);
                                            wacp.Title += " " + codicepresenza;
                                            Presenzecodici pc = ListaPresenzecodici.Where(x => x.Codice == codicepresenza).FirstOrDefault();
                                            if (pc != null)
                                            {
                                                wacp.Title += " " + codicepresenza + " " + pc.Descrizione;
                                            }
                                            wacp.ShowDialog();
                                            if (wacp.DialogResult == false || wacp.DialogResult == null)
                                            {
                                                interrotto = true;
                                                // Cancelling the mapping dialog only leaves this
                                                // row's code loop. The row is still written, any
                                                // later rows are still processed, and the final
                                                // message is the only thing suppressed.
                                                break;
                                            }
                                            if (!String.IsNullOrEmpty(wacp.CodicePresenza))
                                            {
                                                // The chosen output code is expected to exist
                                                // already in the mapping. Bridator input code is then set
                                                // to the unknown one, so later rows with the same
                                                // code map without asking again.
                                                record = dati.Where(x => x.VOCEOUT.ToUpper() == wacp.CodicePresenza.ToUpper()).FirstOrDefault();
                                                record.VOCEINP = codicepresenza;
                                                codicepresenza = wacp.CodicePresenza;
                                                modificato = true;
                                            }
                                        }
                                        if (rigatransito.Length > 8)
                                        {
                                            if (!string.IsNullOrEmpty(rigatransito.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(7, 2).Trim()))
                                            {
                                                NumeroCodici = Convert.ToInt32(rigatransito.Substring(3, 3));
                                                OrePresenze = Convert.ToInt32(rigatransito.Substring(7, 2)) * 60 / 100;
                                                totaleore = Convert.ToDecimal(rigatransito.Substring(3, 3)) + (Convert.ToDecimal(rigatransito.Substring(7, 2)) / 100);
                                            }
                                            Rigatraduzione = Rigatraduzione + FunzioniStringhe.PadRight(codicepresenza, 4) + NumeroCodici.ToString("000") + OrePresenze.ToString("00");
                                            rigatransito = rigatransito.Substring(9, rigatransito.Length - 9);
                                        }
                                        else rigatransito = "";
                                        Presenzecodici dpc = ListaPresenzecodici.Where(z => z.Codice == codicepresenza.Trim()).FirstOrDefault();
                                        if (dpc != null)
                                        {
                                            PresenzeGestioneCodici dp = Datipresenze.PresenzeCodici.Where(x => x.CodicePresenza.Codice == codicepresenza.Trim()).FirstOrDefault();
                                            if (dp == null)
                                            {
                                                dp = new PresenzeGestioneCodici();
                                                dp.CodicePresenza = dpc;
                                                Datipresenze.PresenzeCodici.Add(dp);
                                            }
                                            dp.Valore = FunzioniNumeriche.AggiungiValore(dp.Valore, totaleore);
                                        }
                                    }
                                    // Each empty slot is written as four blanks and "00000", the
                                    // same width as a filled slot: a 4-character code, 3 hours
                                    // digits and 2 minutes digits.
                                    while (k < 6)
                                    {
                                        k += 1;
                                        Rigatraduzione += "    00000";
                                    }
                                }
                                Rigatraduzione = Rigatraduzione + FunzioniStringhe.PadRight(" ", 24) + "0000000000" + FunzioniStringhe.PadRight(" ", 25);
                                writer.WriteLine(Rigatraduzione);
                            }
                        }
                    }
                    
                     // This writes the totals for the last employee, since no identifier change
                     // follows it. It also runs when no valid rows were read, using an empty
                     // accumulator.
                     ScriviTotaliMese(writer, codiceazienda, anno, mese, Datipresenze);
                }
                writer.Flush();
                writer.Close();
                if (!interrotto) MessageBox.Show("Fine trasformazione presenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            catch (Exception Ex)
            {
                MessageBox.Show(Ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }
            // The mapping file is saved after the try block, so codes mapped before an exception
            // or a cancel are still kept.
            if (modificato)
            {
                data = Newtonsoft.Json.JsonConvert.SerializeObject(dati, Newtonsoft.Json.Formatting.Indented);
                using (StreamWriter scrivi = new StreamWriter(NomeFileTraduzioni))
                {
                    scrivi.AutoFlush = true;
                    scrivi.Write(data);
                }
            }
        }
        #endregion
        #endregion
    }
}
