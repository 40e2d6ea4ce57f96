using Libreria;
using Libreria.GestioneTabelle;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection.Emit;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using Uniemens.DataAccess;
using Uniemens.Model;
using static Libreria.Varie;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        #region Metodi

        private void CreaFileUniemensPosAgriThread()
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();

            bool listadipendenti = false;
            bool intestacorpopagine = false;

            SpaziFileUniemens = 0;
            // Each terminal gets bridator own subfolder on the share, so two workstations generating at
            // the same time never write to the same uniemens.xml.
            string stringacartelle = @$"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\Telematici\Uniemens\{InfoGlobali.NomeTerminale}";
            NomeFileUniemens = $@"{stringacartelle}\uniemens.xml";
            if (!Directory.Exists(stringacartelle))
                Directory.CreateDirectory(stringacartelle);
            // Every later write opens the file in append mode, so any file left from an earlier
            // run must be removed first or the new XML would be added after it.
            if (File.Exists(NomeFileUniemens))
                File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;

            // Only companies of the selected office are considered; with swSingolaAzienda set,
            // this narrows to the current company.
            IEnumerable<Aziende> list = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                list = list.Where(z => z.Id == AziendaCorrente.Id);

            ObservableCollection<Aziende> aziende = new ObservableCollection<Aziende>();
            foreach (Aziende item in list)
            {
                // A company with no entity links is never added, so it produces no PosAgri block
                // and does not appear in the company list report.
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                        aziende.Add(item);
            }

            AziendaCalcolata = "Inizio calcolo";

            // A null id asks the provider for the records of every company for the period; with a
            // single company, only that company's records are loaded.
            int? idaziendacorrente = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idaziendacorrente = AziendaCorrente.Id;

            ObservableCollection<Uniemenspaposizione> listauniemens = provider.GetUniemensPosAgri((short)AnnoCorrente, (byte)MeseCorrente, idaziendacorrente);

            foreach (Aziende item in aziende)
            {
                AziendaCalcolata = item.RagionprineVane;

                // This is reset per company so the header logic starts each company with no
                // denunciation type left over from the previous one.
                TipoDenunciaUniemens = string.Empty;

                // The flag tracks whether ControllaIntestaFile opened a company section; it
                // decides below whether that section has to be closed.
                intestacorpopagine = false;

                foreach (Aziendeenti aeappoggio in item.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                {
                    foreach (Uniemenspaposizione recorduniemens in listauniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                    {
                        // This is called once per record, with the flags passed by ref, so the
                        // file and company headers are written before the first block and the
                        // flags are updated for the closing steps.
                        ControllaIntestaFile(item, ref listadipendenti, ref intestacorpopagine);

                        // Each block is written with a short-lived append writer and closed before
                        // the next helper runs, so anything the helper appends lands after these
                        // lines and in order.
                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            // The indent is three spaces for each level above the first. For
                            // example, SpaziFileUniemens = 3 gives 6 spaces. It must be at least 1
                            // here, because a negative count makes new string throw.
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PosAgri TipoDichiarazione=\"P\">");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(sw, "CIDA", aeappoggio.DACida.ToString());
                            if (!aeappoggio.DATipoDitta2.IsNullOrZero())
                                ScriviCampoUniemens(sw, "TipoDitta2", aeappoggio.DATipoDitta2.ToString());
                            ScriviCampoUniemens(sw, "TipoManodopera", recorduniemens.TipoManodopera);
                        }

                        // The employee detail sits between the PosAgri header fields and the
                        // company totals. Changing this order changes the element order in the
                        // XML.
                        CorpoFileUniemensDipendentiPosAgri(recorduniemens);

                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaAgriAziendale>");
                            SpaziFileUniemens++;

                            ScriviCampoUniemens(sw, "QuadraturaNumLav", recorduniemens.QuadraturaNumLav.ToString());

                            // This is truncated toward zero, not rounded, so 1234.99 is written as
                            // 1234. The element is left out when the value is null or zero.
                            if (!recorduniemens.RetribuzioneSubLex166.IsNullOrZero())
                                ScriviCampoUniemens(sw, "RetribuzioniSubLex166", ((int)recorduniemens.RetribuzioneSubLex166.Value).ToString());

                            ScriviCampoUniemens(sw, "FlagAutRisPreInt", recorduniemens.FlagAutRisPreInt ? "S" : "N");
                            ScriviCampoUniemens(sw, "DichBeneficiContributivi", recorduniemens.DichBeneficiContributivi ? "S" : "N");
                            ScriviCampoUniemens(sw, "DichTrattQuotaLav", recorduniemens.DichTrattQuotaLav ? "S" : "N");
                            // The two decrements mirror the two increments above, so the closing
                            // tags line up with their openings and the level is restored for the
                            // next record.
                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaAgriAziendale>");

                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PosAgri>");
                        }
                    }
                }

                // The company section is closed only if a header was opened for it, so companies
                // with no matching records leave no empty section.
                if (intestacorpopagine == true)
                    ChiudiAziendaUniemens();
            }

            // The file trailer is written only if a file header was written; otherwise the file
            // may not exist at all and the step below is skipped.
            if (listadipendenti)
                ChiudiFileUniemens();

            if (File.Exists(NomeFileUniemens))
            {
                // If errors were collected and VediErroriFileUniemens returns true, the method
                // stops here, and the file stays in the terminal folder without being moved.
                if (ListaUniemensErrori.Count() > 0)
                    if (VediErroriFileUniemens() == true)
                        return;

                if (UniemensGenerazioneCorrente.swElencoAziende)
                {
                    foreach (Aziende item in aziende)
                    {
                        foreach (Aziendeenti aeappoggio in item.AziendeEnti)
                        {
                            // Only entities that have records for the period are listed. Excluded
                            // entities still appear, marked "-ESCLUSA" and with no worker count.
                            if (listauniemens.Count(z => z.IdAziendeEnti == aeappoggio.Id) > 0)
                            {
                                if (aeappoggio.swEsclusioneInvio != true)
                                {
                                    // TipoManodopera "2" is labelled OTI and any other value OTD.
                                    // QuadraturaNumLav.Value throws if the count is null.
                                    foreach (Uniemenspaposizione recorduniemens in listauniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                                        ListaUniemensAziendeFile.Add(new UniemensAziendeFile { RagionprineVaneAzienda = item.RagionprineVane + " " + (recorduniemens.TipoManodopera == "2" ? "OTI" : "OTD"), Matricola = string.IsNullOrEmpty(aeappoggio.Matricola) ? string.Empty : aeappoggio.Matricola + " - " + aeappoggio.DACida.ToString(), NumeroDipendenti = recorduniemens.QuadraturaNumLav.Value });
                                }
                                else
                                    ListaUniemensAziendeFile.Add(new UniemensAziendeFile { RagionprineVaneAzienda = item.RagionprineVane + "-ESCLUSA", Matricola = string.IsNullOrEmpty(aeappoggio.Matricola) ? string.Empty : aeappoggio.Matricola });
                            }
                        }
                    }

                    if (ListaUniemensAziendeFile.Count() > 0)
                    {
                        var listaparametri = new List<ParametriReport>();
                        ParametriReport parametrireport = new ParametriReport();
                        parametrireport.Nome = "Intestazione";
                        parametrireport.Valore = "Lista aziende file uniemens PosAgri  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                        listaparametri.Add(parametrireport);
                        ElsatixRepo finestra = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile.OrderBy(z => z.RagionprineVaneAzienda), "UniemensStampaAziendeFile.rdlc", listaparametri);
                        finestra.ShowDialog();
                    }
                }

                try
                {
                    // The file is moved, not copied, to the chosen folder, replacing any
                    // uniemens.xml already there. A failure is only reported in a message box, and
                    // the file stays on the share.
                    string nomefile = Varie.SceltaDirectory(@"c:\");
                    string nomefileuniemens = $@"{nomefile}\uniemens.xml";
                    if (File.Exists(nomefileuniemens))
                        File.Delete(nomefileuniemens);

                    File.Move(NomeFileUniemens, nomefileuniemens);

                    MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }

            // Clearing the label tells the screen that the calculation has ended.
            AziendaCalcolata = string.Empty;
        }

        /// <summary>
        /// Metodo che inizializza la schermata delle correzioni
        /// </summary>
        public void CorrezioniUniemens()
        {
            UniemensCorrezioneCorrente = new UniemensCorrezione();

            if (ListaTipiVariazioni == null)
            {
                ListaTipiVariazioni = new ObservableCollection<Tabelle>();
                // The blank first entry is the default picked below, so no variation type is
                // preselected.
                ListaTipiVariazioni.Add(new Tabelle { Codice = "", Descrizione = "" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "RS", Descrizione = "Regolarizzazione spontanea" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "CM", Descrizione = "Conciliazione monocratica" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "PE", Descrizione = "Regolarizzazione per recupero della contribuzione virtuale in edilizia PEGASO" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "VE", Descrizione = "Regolarizzazione a seguito di verbale di altri Enti per differenze contributive" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "VN", Descrizione = "Regolarizzazione a seguito di verbale di altri Enti per lavoratore in nero" });
                ListaTipiVariazioni.Add(new Tabelle { Codice = "SS", Descrizione = "Regolarizzazione a seguito di sentenza" });
            }
            UniemensCorrezioneCorrente.TipoVariazione = ListaTipiVariazioni.FirstOrDefault();

            if (ListaEnteRedattore == null)
            {
                ListaEnteRedattore = new ObservableCollection<Tabelle>();
                // The blank first entry is the default picked below, so no drafting body is
                // preselected.
                ListaEnteRedattore.Add(new Tabelle { Codice = "", Descrizione = "" });
                ListaEnteRedattore.Add(new Tabelle { Codice = "01", Descrizione = "D.T.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "02", Descrizione = "I.N.A.I.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "03", Descrizione = "G.D.F." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "04", Descrizione = "A.S.L." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "05", Descrizione = "Agenzia delle entrate" });
                ListaEnteRedattore.Add(new Tabelle { Codice = "06", Descrizione = "P.S." });
                ListaEnteRedattore.Add(new Tabelle { Codice = "07", Descrizione = "Carabinieri" });
            }
            UniemensCorrezioneCorrente.TipoEnteRedattore = ListaEnteRedattore.FirstOrDefault();

            // An entity already chosen is kept; otherwise the company's first entity is used as
            // the default.
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null)
                AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();

            InfoPage.VediPage<UCUniemensCorrezioni>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che carica dal DB alcuni record utilizzati per le correzioni appartenenti alla stessa azienda
        /// </summary>
        private void DipendentiUniemensCorrezioni()
        {
            ListaDipendentiCorrezioni = provider.CaricaDipendentiCorrezioni((int)AziendaCorrente.Id);
            if (ListaDipendentiCorrezioni.Count == 0)
                return;

            WPFRicercaDipendente finestra = new WPFRicercaDipendente(this);
            finestra.ShowDialog();

            if (finestra.DialogResult == false)
                return;
        }

        /// <summary>
        /// Metodo che aggiunge i dipendenti in base alla opzione scelta tra periodo o singolo dipendente
        /// </summary>
        private void AggiungiMeseUniemensCorrezioni()
        {
            // The input is expected as MMAAAA, for example 032024: month 03, year 2024.
            Controlli.InputBox casella = new Controlli.InputBox("Impostare il mese nel formato MMAAAA", Controlli.TipoTexbox.Intero, 6);
            casella.ShowDialog();

            if (casella == null || casella.Valore == null)
                return;

            string valorecasella = casella.Valore.ToString();
            if (string.IsNullOrEmpty(valorecasella))
                return;

            // Only the first six characters are read, so longer input is cut. A month outside
            // 1–12, such as 00 or 13, is rejected below.
            if (valorecasella.Length < 6)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            byte mese = Convert.ToByte(valorecasella.Substring(0, 2));
            short anno = Convert.ToInt16(valorecasella.Substring(2, 4));
            if (Convert.ToInt32(mese) < 1 || Convert.ToInt32(mese) > 12)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            else
            {
                // A new list replaces the previous selection, so choosing a month discards any
                // workers added before.
                UniemensCorrezioneCorrente.ListaUniemensDipendenti = new ObservableCollection<Uniemensdipendenti>();
                ObservableCollection<Uniemensdipendenti> ListaUniemensDipendentiCorrezioni = provider.GetUniemensDipendenti(AziendeEntiCorrente.Id, anno, mese, false);
                foreach (Uniemensdipendenti item in ListaUniemensDipendentiCorrezioni)
                    UniemensCorrezioneCorrente.ListaUniemensDipendenti.Add(item);

                // The range is set to a single month: start and end are both the chosen month.
                UniemensCorrezioneCorrente.MeseDa = mese;
                UniemensCorrezioneCorrente.AnnoDa = anno;
                UniemensCorrezioneCorrente.MeseA = mese;
                UniemensCorrezioneCorrente.AnnoA = anno;
            }
        }

        /// <summary>
        /// Metodo che indica quando abilitare il comando genera record di invio o eliminazione uniemens
        /// </summary>
        private bool CanInvioEliminaUniemensCorrezioni()
        {
            if (UniemensCorrezioneCorrente == null)
                return false;
            else if (UniemensCorrezioneCorrente.ListaUniemensDipendenti == null || UniemensCorrezioneCorrente.ListaUniemensDipendenti.Count() == 0)
                return false;
            else if (UniemensCorrezioneCorrente.MeseDa == 0 && UniemensCorrezioneCorrente.AnnoDa == 0)
                return false;
            else if (UniemensCorrezioneCorrente.MeseA == 0 && UniemensCorrezioneCorrente.AnnoA == 0)
                return false;

            return true;
        }

        /// <summary>
        /// Metodo che richiama la generazione del file da inviare
        /// </summary>
        private void InvioUniemensCorrezioni()
        {
            InvioEliminaUniemensCorrezioni("I");
        }

        /// <summary>
        /// Metodo che richiama la generazione del file da eliminare
        /// </summary>
        private void EliminaUniemensCorrezioni()
        {
            InvioEliminaUniemensCorrezioni("E");
        }

        /// <summary>
        /// Metodo che genera il file per invio o cancellazione del uniemens
        /// </summary>
        /// <param name="tipocorrezione"></param>
        private void InvioEliminaUniemensCorrezioni(string tipocorrezione)
        {
            // The file is built on a separate thread. STA is required because that thread opens
            // WPF windows such as message boxes and dialogs.
            Thread attesa = new Thread(() => { CreaFileInvioEliminaUniemensThread(tipocorrezione); });
            CultureInfo cultura = Thread.CurrentThread.CurrentCulture;
            // This sets a comma decimal separator on the current culture object, which is then
            // assigned to the worker thread.
            cultura.NumberFormat.NumberDecimalSeparator = ",";
            attesa.CurrentCulture = cultura;
            attesa.SetApartmentState(ApartmentState.STA);
            attesa.Start();
        }

        /// <summary>
        /// Metodo che compone il file XML per l'invio o la cancellazione del uniemens
        /// </summary>
        /// <param name="tipocorrezione"></param>
        private void CreaFileInvioEliminaUniemensThread(string tipocorrezione)
        {
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();

            bool listadipendenti = false;
            bool intestacorpopagine = false;
            bool intestaentepagine = false;

            SpaziFileUniemens = 0;
            string stringacartelle = @$"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\Telematici\Uniemens\{InfoGlobali.NomeTerminale}";
            NomeFileUniemens = $@"{stringacartelle}\uniemens.xml";
            if (!Directory.Exists(stringacartelle))
                Directory.CreateDirectory(stringacartelle);
            if (File.Exists(NomeFileUniemens))
                File.Delete(NomeFileUniemens);

            // A fresh generation object replaces any earlier settings for the correction file.
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            string matricolaenteselezionato = AziendaCorrente.AziendeEnti.FirstOrDefault().Matricola;
            // The submission office is the first two and last two characters of the first entity's
            // registration number; for example, "1234567890" gives "1290". The number must have at
            // least two characters, or Substring throws.
            UniemensGenerazioneCorrente.SedePresentazione = matricolaenteselezionato.Substring(0, 2) + matricolaenteselezionato.Substring(matricolaenteselezionato.Length - 2, 2);

            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();

            // The loop overwrites AnnoCorrente and MeseCorrente for every month, so they are saved
            // here and restored after the loop.
            int annocorrenteappoggio = AnnoCorrente;
            int mesecorrenteappoggio = MeseCorrente;
            // This is the number of months between start and end. Example: month 11 of one year to
            // month 2 of the next gives 12 + (2 − 11) = 3, so the loop runs 4 times.
            int differenzamese = (UniemensCorrezioneCorrente.AnnoA - UniemensCorrezioneCorrente.AnnoDa) * 12 + (UniemensCorrezioneCorrente.MeseA - UniemensCorrezioneCorrente.MeseDa);
            int periodovariazioni = 0;
            int annovariazione = 0;

            ObservableCollection<Model.Uniemens> uniemens;

            SpaziFileUniemens = 0;
            TipoDenunciaUniemens = string.Empty;
            intestacorpopagine = false;
            intestaentepagine = false;

            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();

            if (tipocorrezione == "E")
            {
                // Each iteration writes one complete company/entity section for one month of the
                // range.
                for (int scorri = 0; scorri <= differenzamese; scorri++)
                {
                    periodovariazioni = UniemensCorrezioneCorrente.MeseDa + scorri;
                    annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    if (periodovariazioni > 12)
                    {
                        // When the month passes 12, MeseDa and AnnoDa are shifted so that MeseDa +
                        // scorri continues from 1. Example: MeseDa 11 at scorri 2 gives 13, so
                        // MeseDa becomes −1 and scorri 3 then gives month 2. These shifted values
                        // stay in UniemensCorrezioneCorrente after the loop.
                        UniemensCorrezioneCorrente.MeseDa = 1 - scorri;
                        periodovariazioni = 1;
                        UniemensCorrezioneCorrente.AnnoDa++;
                        annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    }
                    AnnoCorrente = annovariazione;
                    MeseCorrente = periodovariazioni;

                    intestacorpopagine = false;
                    intestaentepagine = false;

                    ControllaIntestaFile(AziendaCorrente, ref listadipendenti, ref intestacorpopagine);
                    if (intestaentepagine == false)
                    {
                        intestaentepagine = true;
                        // In both modes the entity section is opened with "FC".
                        IntestaAziendaEnteUniemensDipendenti(AziendeEntiCorrente, "FC");
                    }

                    // The same selected workers are written as deletions for every month in the
                    // range.
                    foreach (Uniemensdipendenti item in UniemensCorrezioneCorrente.ListaUniemensDipendenti)
                    {
                        using (StreamWriter sw = new StreamWriter(NomeFileUniemens, true))
                        {
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaIndividuale Elimina=\"S\">");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(sw, "CFLavoratore", item.CodiceFiscale);
                            ScriviCampoUniemens(sw, "Cognome", item.Cognome);
                            ScriviCampoUniemens(sw, "Nome", item.Nome);
                            ScriviCampoUniemens(sw, "Qualifica1", item.Qualifica1);
                            // Qualifica2 and Qualifica3 are written only when Qualifica1 is
                            // neither "A" nor "B".
                            if (item.Qualifica1 != "A" && item.Qualifica1 != "B")
                            {
                                ScriviCampoUniemens(sw, "Qualifica2", item.Qualifica2);
                                ScriviCampoUniemens(sw, "Qualifica3", item.Qualifica3);
                            }
                            if (!string.IsNullOrEmpty(item.TipoContribuzione))
                                ScriviCampoUniemens(sw, "TipoContribuzione", item.TipoContribuzione);
                            SpaziFileUniemens--;
                            sw.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaIndividuale>");
                        }
                    }

                    if (UniemensCorrezioneCorrente.swEscludiDenunciaAziendale)
                    {
                        // TipoRegolarizz takes the selected variation code, which is empty if the
                        // blank entry is still selected.
                        string tagazienda = "<DenunciaAziendale Elimina=\"S\" TipoRegolarizz=\"" + UniemensCorrezioneCorrente.TipoVariazione.Codice + "\">";
                        Uniemensazienda? recorduniemensgenerazione = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        // The company-level block is written only for months that have a stored
                        // company record.
                        if (recorduniemensgenerazione != null)
                            DatiAziendaliUniemens(recorduniemensgenerazione, tagazienda);
                    }
                    if (intestaentepagine)
                        ChiudiAziendaEnteUniemens();
                    if (intestacorpopagine == true)
                        ChiudiAziendaUniemens();
                }
            }
            else
            {
                for (int scorri = 0; scorri <= differenzamese; scorri++)
                {
                    periodovariazioni = UniemensCorrezioneCorrente.MeseDa + scorri;
                    annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    if (periodovariazioni > 12)
                    {
                        UniemensCorrezioneCorrente.MeseDa = 1 - scorri;
                        periodovariazioni = 1;
                        UniemensCorrezioneCorrente.AnnoDa++;
                        annovariazione = UniemensCorrezioneCorrente.AnnoDa;
                    }
                    AnnoCorrente = annovariazione;
                    MeseCorrente = periodovariazioni;

                    intestacorpopagine = false;
                    intestaentepagine = false;

                    ControllaIntestaFile(AziendaCorrente, ref listadipendenti, ref intestacorpopagine);
                    if (intestaentepagine == false)
                    {
                        intestaentepagine = true;
                        IntestaAziendaEnteUniemensDipendenti(AziendeEntiCorrente, "FC");
                    }

                    // The data for each month is reloaded, because the selected workers are
                    // matched against the records of that month.
                    uniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, AziendaCorrente.Id, false);
                    foreach (Uniemensdipendenti recorduniemens in UniemensCorrezioneCorrente.ListaUniemensDipendenti)
                    {
                        // A worker matches on entity, tax code, all three qualifications and
                        // contribution type, so a change to any of these finds no record.
                        Model.Uniemens? recorduniemensgenerazione = uniemens.FirstOrDefault(z => z.IdAziendeEnti == AziendeEntiCorrente.Id && z.CodiceFiscale == recorduniemens.CodiceFiscale && z.Qualifica1 == recorduniemens.Qualifica1 && z.Qualifica2 == recorduniemens.Qualifica2 && z.Qualifica3 == recorduniemens.Qualifica3 && z.TipoContribuzione == recorduniemens.TipoContribuzione);
                        if (recorduniemensgenerazione != null)
                        {
                            if (recorduniemensgenerazione.Qualifica1 == recorduniemens.Qualifica1 && recorduniemensgenerazione.Qualifica2 == recorduniemens.Qualifica2 && recorduniemensgenerazione.Qualifica3 == recorduniemens.Qualifica3 && recorduniemensgenerazione.TipoContribuzione == recorduniemens.TipoContribuzione)
                                CorpoFileUniemensDipendenti(recorduniemensgenerazione);
                            else
                            {
                                string qualificarecorduniemens = recorduniemensgenerazione.Qualifica1 + "-" + recorduniemensgenerazione.Qualifica2 + "-" + recorduniemensgenerazione.Qualifica3 + "-" + recorduniemensgenerazione.TipoContribuzione;
                                string qualificadaselezionare = recorduniemens.Qualifica1 + "-" + recorduniemens.Qualifica2 + "-" + recorduniemens.Qualifica3 + "-" + recorduniemens.TipoContribuzione;
                                ListaUniemensErrori.Add(new UniemensErrori { RagionprineVaneAzienda = AziendaCorrente.RagionprineVane, RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome, Errore = "Qualifica diversa vecchia " + qualificarecorduniemens + ", qualifica nuova " + qualificadaselezionare });
                            }
                        }
                        else
                        {
                            // When no record is found, an error is added only if the worker has no
                            // CodiceComune; otherwise the worker is skipped for that month without
                            // an error.
                            if (string.IsNullOrEmpty(recorduniemens.CodiceComune))
                                ListaUniemensErrori.Add(new UniemensErrori { RagionprineVaneAzienda = AziendaCorrente.RagionprineVane, RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome, Errore = "Manca Calcolo Uniemens del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente) });
                        }
                    }

                    if (UniemensCorrezioneCorrente.swEscludiDenunciaAziendale)
                    {
                        Uniemensazienda? recorduniemensgenerazione = provider.GetUniemensAzienda(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        if (recorduniemensgenerazione != null)
                            DatiAziendaliUniemens(recorduniemensgenerazione, "<DenunciaAziendale>");
                    }

                    if (intestaentepagine)
                        ChiudiAziendaEnteUniemens();
                    if (intestacorpopagine == true)
                        ChiudiAziendaUniemens();
                }
            }

            if (listadipendenti)
                ChiudiFileUniemens();

            // The period is restored before the error check, so it is back even when the method
            // returns early.
            AnnoCorrente = annocorrenteappoggio;
            MeseCorrente = mesecorrenteappoggio;

            // Here the error review runs before checking for the file, so an abort leaves the
            // generated file on the share.
            if (ListaUniemensErrori.Count() > 0)
                if (VediErroriFileUniemens() == true)
                    return;

            if (File.Exists(NomeFileUniemens))
            {
                try
                {
                    string nomefile = Varie.SceltaDirectory(@"c:\");
                    string nomefileuniemens = $@"{nomefile}\uniemens.xml";
                    if (File.Exists(nomefileuniemens))
                        File.Delete(nomefileuniemens);

                    File.Move(NomeFileUniemens, nomefileuniemens);

                    MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
        }

        /// <summary>
        /// Metodo che cancella dalla griglia un dipendente
        /// </summary>
        private void CancellaUniemensCorrezioni()
        {
            // This removes the worker currently selected in the grid. The stored records are not
            // touched.
            UniemensCorrezioneCorrente.ListaUniemensDipendenti.Remove(UniemensDipendentiCorrente);
        }

        /// <summary>
        /// Metodo che inizializza la pagina delle operazioni straordinarie dell'Uniemens
        /// </summary>
        public void OperazioniStraordinarieUniemens()
        {
            UniemensCorrezioneCorrente = new UniemensCorrezione();

            if (ListaTipiVariazioni == null)
            {
                ListaTipiVariazioni = new ObservableCollection<Tabelle>();
                // This list holds only "AT". Because it is built only when the list is null, any
                // list already loaded by CorrezioniUniemens is kept as it is.
                ListaTipiVariazioni.Add(new Tabelle { Codice = "AT", Descrizione = "Acquisizione ticket" });
            }
            UniemensCorrezioneCorrente.TipoVariazione = ListaTipiVariazioni.FirstOrDefault();

            InfoPage.VediPage<UCUniemensOperazioniStraordinarie>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che richiama il thread per eseguire le operazioni straordinarie del uniemens
        /// </summary>
        private void EseguiOperazioniStraordinarieUniemens()
        {
            Thread attesa = new Thread(() => { EseguiOperazioniStraordinarieUniemensThread(); });
            attesa.Start();
        }

        #endregion
    }
}
