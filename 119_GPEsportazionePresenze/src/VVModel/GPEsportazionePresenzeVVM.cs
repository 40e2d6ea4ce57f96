/*
 * Drives the attendance export page. The constructor sets month and year, loads the companies and
 * the saved export settings, and wires the commands; the hosting page then selects AziendaCorrente
 * through RicercaAziende or CaricaAzienda. Esporta copies company, year and month into the
 * settings object, checks path, company, data and open days, loads the rows into
 * ListaGPEsportazionePresenze and hands the writing to a BackgroundWorker. bw_DoWork reads that
 * shared settings object and row list to write either a fixed-width text file or an XML file,
 * updating RigaStato per row, and the completion handler reports the end.
 */
using Controlli;
using Controlli.Command;
using GPEsportazionePresenze.DataAccess;
using GPEsportazionePresenze.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.IO;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using System.Xml.Serialization;
using System.Data.Common;

namespace GPEsportazionePresenze.VVModel
{
    public class GPEsportazionePresenzeVVM : ZENRELORModel
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Supplies companies, saved export settings and the rows to export; the constructor sets
        /// it once.
        /// </summary>
        private GPEsportazionePresenzeProvider provider = null;

        #region Commands
        /// <summary>
        /// All three commands are always executable; the checks live inside Esporta instead.
        /// </summary>
        public DelegateCommand EsportaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        #endregion

        #region Parametri
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        /// <summary>
        /// Null until a company is selected. Page1 closes the page when it stays null, and Esporta
        /// refuses to export without it.
        /// </summary>
        private GPEsportazionePresenze.Model.Aziende aziendacorrente = null;
        public GPEsportazionePresenze.Model.Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }
        /// <summary>
        /// Loaded once in the constructor. CaricaAzienda searches only this list, so a company
        /// absent from it can never become current.
        /// </summary>
        private ObservableCollection<GPEsportazionePresenze.Model.Aziende> laziende;
        public ObservableCollection<GPEsportazionePresenze.Model.Aziende> LAziende
        {
            get{ return laziende; }
            set{
            laziende = value;
            OnPropertyChanged("LAziende");
            }
        }
        /// <summary>
        /// Shared with the worker: Esporta fills it, and bw_DoWork reads path, type and company
        /// from it while writing.
        /// </summary>
        private GPEsportazionePresenze.Model.GPEsportazionePresenze gpesportazionepresenzecorrente;
        public GPEsportazionePresenze.Model.GPEsportazionePresenze GPEsportazionePresenzeCorrente
        {
            get { return gpesportazionepresenzecorrente; }
            set
            {
                gpesportazionepresenzecorrente = value;
                OnPropertyChanged("GPEsportazionePresenzeCorrente");
            }
        }

        /// <summary>
        /// Holds the name and date of the row being written so the user can follow progress; it is
        /// cleared when writing ends.
        /// </summary>
        private string rigastato;
        public string RigaStato
        {
            get { return rigastato; }
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }

        /// <summary>
        /// Each Esporta call replaces this with the provider's result. It is filled before the
        /// worker starts, because the worker iterates this collection.
        /// </summary>
        private ObservableCollection<GPEsportazionePresenze.Model.GPDatiEsportazionePresenze> listagpesportazionepresenze;
        public ObservableCollection<GPEsportazionePresenze.Model.GPDatiEsportazionePresenze> ListaGPEsportazionePresenze
        {
            get{return listagpesportazionepresenze;}
            set{listagpesportazionepresenze=value;
                OnPropertyChanged("ListaGPEsportazionePresenze");
            }
        }


        #endregion
        public GPEsportazionePresenzeVVM(GPEsportazionePresenzeProvider provider)
        {
            this.provider = provider;
            int mese, anno;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            MeseCorrente = mese; AnnoCorrente = anno;
            // Companies are loaded before any selection can happen, because CaricaAzienda searches
            // this list.
            LAziende = this.provider.CaricaAziende();
            GPEsportazionePresenzeCorrente = new Model.GPEsportazionePresenze();
            // The open-day check starts switched on, and the provider call below receives the
            // object after this is set.
            GPEsportazionePresenzeCorrente.swGiornateAperte = true;
            this.provider.CaricaPathEsportazioneDGPresenze(GPEsportazionePresenzeCorrente);
            EsportaCommand = new DelegateCommand(o => Esporta(), o => true);
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);

        }
        /// <summary>
        /// Sets the global company id and name from the search dialog, and the current company
        /// from the list; a cancelled dialog leaves them unchanged.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ra = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende az = ra.ShowDialog();
            if (az == null) return;
            InfoGlobali.IdAziendaCorrente = (short)az.Id;
            InfoGlobali.AziendaCorrente = az.RagionprineVane;
            // The dialog's company is looked up again by id. One missing from LAziende leaves
            // AziendaCorrente null, and Page1 then closes the page.
            CaricaAzienda((short)az.Id);
        }
        public void CaricaAzienda(short idAzienda)
        {
            // FirstOrDefault returns the first company with a matching id, or null when none
            // matches.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }
        private void Esporta()
        {
            // These copies come first because the provider query receives the whole settings
            // object, and the worker later reads Azienda from it.
            GPEsportazionePresenzeCorrente.Azienda=AziendaCorrente;
            GPEsportazionePresenzeCorrente.AnnoCorrente=AnnoCorrente;
            GPEsportazionePresenzeCorrente.MeseCorrente=MeseCorrente;

            // Checks run in this order, and each stops at a message box: missing path, missing
            // company, no rows, then open days. A failed check writes nothing.
            if (String.IsNullOrEmpty(GPEsportazionePresenzeCorrente.PathEsportazione))
            {
                System.Windows.MessageBox.Show("Attenzione bisogna inserire il percorso per l'esportazione dati", InfoGlobali.TitoloMessaggio);
                return;
            }

            if (GPEsportazionePresenzeCorrente.Azienda == null)
            {
                System.Windows.MessageBox.Show("Attenzione bisogna selezionare l'azienda", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaGPEsportazionePresenze = provider.CaricaGPDatiEsportazionePresenze(GPEsportazionePresenzeCorrente);
            // An empty result stops here, so the worker never deletes or recreates the target file
            // for a period with no data.
            if (ListaGPEsportazionePresenze.Count() == 0)
            {
                System.Windows.MessageBox.Show("Attenzione non ci sono dati da esportare", InfoGlobali.TitoloMessaggio);
                return;
            }

            if (GPEsportazionePresenzeCorrente.swGiornateAperte)
            {
                // One flagged row is enough to block the whole export.
                if (ListaGPEsportazionePresenze.FirstOrDefault(z => z.swAnomalia) != null)
                {
                    System.Windows.MessageBox.Show("Attenzione esistono delle giornate aperte", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // The file is written on a BackgroundWorker so Esporta returns at once; the worker
            // reads the shared settings and ListaGPEsportazionePresenze.
            System.ComponentModel.BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(bw_DoWork);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bw_RunWorkerCompleted);
            worker.RunWorkerAsync();
            
        }
        /// <summary>
        /// Runs after bw_DoWork has finished, and shows this end message whether or not the writing
        /// succeeded.
        /// </summary>
        private void bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            System.Windows.MessageBox.Show("Fine esportazione ", InfoGlobali.TitoloMessaggio);
        }
        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            // Any existing file is removed first, so the append-mode writers below start from an
            // empty file.
            if (File.Exists(GPEsportazionePresenzeCorrente.PathEsportazione))
                File.Delete(GPEsportazionePresenzeCorrente.PathEsportazione);
            string RigaEsportazione = String.Empty;
            // Reused for each hours value as decimal hours: whole hours plus minutes/60 rounded to
            // two places. For example, 7:20 gives 7 + 0.33 = 7.33.
            decimal n = 0;
            try
            {
                // The default label is listed before ZUCCTRRIPW, but C# matches case labels by
                // value regardless of order, so ZUCCTRRIPW still reaches its own section.
                switch (GPEsportazionePresenzeCorrente.TipoEsportazione)
                {
                    case "JOB":
                    case "OSRA":
                    case "CSSPAGHE":
                        break;
                    // Fixed-width text, one line per row: company code, the literal 01, attendance
                    // id, yyyyMMdd date, a six-character ordinary hours field, then a
                    // three-character code plus six-character hours for each detail. Example:
                    // company code 7, id 35, 7:30 hours and one detail of 1:20 give 0007, 01,
                    // 0035, the date, 007.50, the padded code and 001.33, with no separators.
                    default:
                        using (StreamWriter outputFile = new StreamWriter(GPEsportazionePresenzeCorrente.PathEsportazione, true))
                        {
                            foreach (GPEsportazionePresenze.Model.GPDatiEsportazionePresenze p in ListaGPEsportazionePresenze)
                            {
                                RigaStato = p.RagionprineVane + " " + p.DataOdierna.ToShortDateString();
                                RigaEsportazione = GPEsportazionePresenzeCorrente.Azienda.Codice.ToString("0000") + "01";
                                // DNRBADGE pads the attendance id to 10 digits; all other types
                                // use 4. An id too long for bridator width is written in full, which
                                // shifts the rest of the line.
                                if (GPEsportazionePresenzeCorrente.TipoEsportazione == "DNRBADGE")
                                    RigaEsportazione += p.IdentificativoPresenze.Value.ToString("0000000000");
                                else
                                    RigaEsportazione += p.IdentificativoPresenze.Value.ToString("0000");
                                // Each date part is zero-padded, so the date always takes eight
                                // characters.
                                RigaEsportazione += p.DataOdierna.Year.ToString("0000") + p.DataOdierna.Month.ToString("00") + p.DataOdierna.Day.ToString("00");

                                // Six blanks hold the place of the six-character 000.00 field, so
                                // the detail fields stay at the same columns.
                                if (p.OreLavorate.IsNullOrZero())
                                    RigaEsportazione += "      ";
                                else
                                {
                                    // Above nine hours (strictly greater), a warning is shown
                                    // unless the licence value is 1026; the row is still written.
                                    if (p.OreLavorate.Value > new TimeSpan(9, 0, 0) && InfoGlobali.LicenzaUso != "1026")
                                    {
                                        System.Windows.MessageBox.Show(
                                            "Verificare le ore ordinarie del dipendente " + p.RagionprineVane + "  per il giorno " + p.DataOdierna.ToShortDateString()
                                            , InfoGlobali.TitoloMessaggio);
                                    }
                                    // Minutes are added only when non-zero: 7:45 gives 7 + 0.75 =
                                    // 7.75, written as 007.75.
                                    n = (decimal)p.OreLavorate.Value.Hours;
                                    if (p.OreLavorate.Value.Minutes != 0)
                                        n = n + Math.Round(((decimal)p.OreLavorate.Value.Minutes / 60), 2);

                                    // The 000.00 format gives at least three integer digits and
                                    // two decimals. The replace turns a culture's comma decimal
                                    // separator into a dot.
                                    RigaEsportazione += n.ToString("000.00").Replace(",", ".");
                                }
                                foreach (GPDatiEsportazionePresenzeDettaglio d in p.GPDatiEsportazionePresenzeDettaglio)
                                {
                                    if (d.Ore > new TimeSpan(9, 0, 0) && InfoGlobali.LicenzaUso != "1026")
                                    {
                                        System.Windows.MessageBox.Show(
                                            "Verificare le ore del dipendente " + p.RagionprineVane + "  per il giorno " + p.DataOdierna.ToShortDateString()
                                            , InfoGlobali.TitoloMessaggio);
                                    }

                                    // For one specific VAT number, code id 51 with seven hours or
                                    // more is written as a fixed 6.67 instead of its converted
                                    // duration.
                                    if (AziendaCorrente.PartitaIva == "01246051211" && d.IdPresenzeCodici == 51 && d.Ore >= new TimeSpan(7, 0, 0))
                                    {
                                        n = 6.67m;
                                    }
                                    else
                                    {
                                        n = (decimal)d.Ore.Hours;
                                        if (d.Ore.Minutes != 0)
                                            n = n + Math.Round(((decimal)d.Ore.Minutes / 60), 2);
                                    }
                                    // Each detail appends the code as padded by
                                    // FunzioniStringhe.PadRight with width 3, followed by its
                                    // hours in the same 000.00 form.
                                    RigaEsportazione += FunzioniStringhe.PadRight(d.CodicePresenza, 3) + n.ToString("000.00").Replace(",", ".");
                                }
                                // Each row becomes exactly one line, written after all its details
                                // are appended.
                                outputFile.WriteLine(RigaEsportazione);
                            }
                        }
                        break;

                    // XML format: a Fornitura root, one Dipendente with a Movimenti list per
                    // attendance id, and one Movimento for the ordinary hours and for each detail.
                    // Rows with the same id must be consecutive to share one Dipendente element.
                    case "ZUCCTRRIPW":
                        // Nesting depth used for indentation: 1 at Fornitura, 2 at Dipendente, 3
                        // at Movimenti, 4 at Movimento and 5 inside it. Each closing step
                        // decrements the depth before writing its tag.
                        int d_id = 1;
                        // Double quote used to wrap attribute values.
                        string v = "\"";
                        string StrAzienda = GPEsportazionePresenzeCorrente.Azienda.Codice.ToString("0000");
                        if (InfoGlobali.LicenzaUso == "608")
                            StrAzienda = "000106";
                        string StrData = string.Empty;
                        int IdPresenzaRilevazione = 0;

                        using (StreamWriter outputFile = new StreamWriter(GPEsportazionePresenzeCorrente.PathEsportazione, true))
                        {
                            // The document is built by hand as text lines, starting with this
                            // declaration.
                            outputFile.WriteLine("<?xml version='1.0' encoding='utf-8'?>");
                            outputFile.WriteLine(new string(' ', 3 * (d_id - 1)) + "<Fornitura>");
                            d_id++;
                            foreach (GPEsportazionePresenze.Model.GPDatiEsportazionePresenze p in ListaGPEsportazionePresenze)
                            {
                                RigaStato = p.RagionprineVane + " " + p.DataOdierna.ToShortDateString();
                                // A new Dipendente starts on the first row or whenever the
                                // attendance id changes; the previous one is closed first unless
                                // this is the first.
                                if (IdPresenzaRilevazione == 0 || IdPresenzaRilevazione != p.IdentificativoPresenze)
                                {
                                    if (IdPresenzaRilevazione != 0)
                                    {
                                        d_id--;
                                        outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Movimenti>");
                                        d_id--;
                                        outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Dipendente>");
                                        IdPresenzaRilevazione = p.IdentificativoPresenze.Value;
                                    }
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Dipendente CodDipendenteRilPres=" + v + p.IdentificativoPresenze.Value.ToString() + v + ">");
                                    d_id++;
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Movimenti GenerazioneAutomaticaDaTeorico =" + v + "N" + v + ">");
                                    IdPresenzaRilevazione = p.IdentificativoPresenze.Value;
                                    d_id++;
                                }
                                // XML dates use the yyyy-MM-dd form.
                                StrData = p.DataOdierna.Year.ToString("0000") + "-" + p.DataOdierna.Month.ToString("00") + "-" + p.DataOdierna.Day.ToString("00");
                                // Ordinary hours become a Movimento with code 01 and the duration
                                // split into whole hours and minutes. The Movimento is skipped
                                // when the hours are null or zero.
                                if (!p.OreLavorate.IsNullOrZero())
                                {
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Movimento>");
                                    d_id++;
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<CodGiustificativoUfficiale>01</CodGiustificativoUfficiale>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Data>" + StrData + "</Data>");
                                    outputFile.WriteLine(new string(' ', 3 * d_id - 1) + "<NumOre>" + p.OreLavorate.Value.Hours.ToString() + "</NumOre>");
                                    outputFile.WriteLine(new string(' ', 3 * d_id - 1) + "<NumMinuti>" + p.OreLavorate.Value.Minutes.ToString() + "</NumMinuti>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<GiornoDiRiposo>N</GiornoDiRiposo>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<GiornoChiusuraStraordinari>N</GiornoChiusuraStraordinari>");
                                    d_id--;
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Movimento>");

                                }
                                // Every detail becomes its own Movimento with its attendance code,
                                // the row's date, and its hours and minutes.
                                foreach (GPDatiEsportazionePresenzeDettaglio d in p.GPDatiEsportazionePresenzeDettaglio)
                                {
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Movimento>");
                                    d_id++;
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<CodGiustificativoUfficiale>" + d.CodicePresenza + "</CodGiustificativoUfficiale>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<Data>" + StrData + "</Data>");
                                    outputFile.WriteLine(new string(' ', 3 * d_id - 1) + "<NumOre>" + d.Ore.Hours.ToString() + "</NumOre>");
                                    outputFile.WriteLine(new string(' ', 3 * d_id - 1) + "<NumMinuti>" + d.Ore.Minutes.ToString() + "</NumMinuti>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<GiornoDiRiposo>N</GiornoDiRiposo>");
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "<GiornoChiusuraStraordinari>N</GiornoChiusuraStraordinari>");
                                    d_id--;
                                    outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Movimento>");
                                }
                            }
                            // Closes the last employee's elements; the guard means that with no
                            // Dipendente opened, only the root is closed.
                            if (IdPresenzaRilevazione != 0)
                            {
                                d_id--;
                                outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Movimenti>");
                                d_id--;
                                outputFile.WriteLine(new string(' ', 3 * (d_id) - 1) + "</Dipendente>");
                            }
                            // Back at depth 1, so </Fornitura> gets no indentation, matching its
                            // opening tag.
                            d_id--;
                            outputFile.WriteLine(new string(' ', 3 * (d_id - 1)) + "</Fornitura>");
                        }
                        break;

                }
            }
            catch (Exception ex)
            {
                // Any exception while writing is shown and ends the export; lines already written
                // stay in the file.
                System.Windows.MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }
            // Runs after both success and a caught error, clearing the progress text.
            RigaStato = String.Empty;
        }
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            UserControl uc = ListaUC.Peek();
        }
        /// <summary>
        /// Uses the same page key that Page1 uses when no company is selected.
        /// </summary>
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("GPEsportazionePresenze");
        }
    }
}
