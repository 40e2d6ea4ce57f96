using Aziende.Model;
using Aziende.Model.Addons;
using Controlli;
using Controlli.Moduli;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Xml.Serialization;
using System.Diagnostics;
using Aziende;
using static Libreria.FunzioniNumeriche;
using static Libreria.InfoGlobali;
using static Libreria.Varie;
using System.Windows.Data;
using System.Windows.Media.TextFormatting;
using static System.DateTime;
using ControlliTelematici.Model;
using Telematici;
using static Aziende.VVModel.AziendeVVM;
using ControlliTelematici;
using Microsoft.Win32;
using GestioneAnagrafica;
using Libreria;
using LibreriaWS;
using System.Linq.Expressions;
using System.Threading;
using static System.Net.Mime.MediaTypeNames;
using Main;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        public void VediPageAziendeEnti()
        {
            // Saved records are edited on a clone so that leaving without saving does not change
            // the object shown in the list; new records have no list entry and are edited
            // directly.
            if (AziendaEnteCorrente.Id != 0) AziendaEnteCorrente = AziendaEnteCorrente.Clone() as Aziendeenti;
            InfoPage.VediPage<UCAziendeEnti>(ListaUC, this);
        }
        private void AggiornaAziendeEnti()
        {
            provider.AggiornaAziendaEnti(AziendaEnteCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeEnti()
        {
            if (AziendaEnteCorrente == null) return false;
            // A body can be saved only with a description and a nonzero body type.
            return !string.IsNullOrEmpty(AziendaEnteCorrente.Descrizione) && AziendaEnteCorrente.TipoEnte != 0;
        }

        private void CancellaAziendeEnti()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'ente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaEnti(AziendaEnteCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeEnti()
        {
            if (AziendaEnteCorrente == null) return false;
            return AziendaEnteCorrente.Id != 0;
        }

        private void ComuneDAAziendeEnti()
        {
            var Finestra = new WPFRicercaComune();
            var Cod = Finestra.ShowDialog();
            // A null code means the search window was closed without a choice, and the current
            // town is kept.
            if (Cod == null) return;
            AziendaEnteCorrente.DAComune = Cod;
            AziendaEnteCorrente.DAComuneDescrizione = GestioneAnagrafica.Varie.DescrizioneComune(Cod);
        }

        
        private bool CanEntiIntegrazioni()
        {
            if (AziendaEnteCorrente == null) return false;
            return AziendaEnteCorrente.Id != 0;
        }
        /// <summary>
        /// Integrations belong to a saved body, so this is enabled only once the body has an id.
        /// </summary>
        private void AziendaEntintegrazioni()
        {
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            InfoPage.CambiaPage<UCAziendeEntiIntegrazioni>(ListaUC, this);
        }

        
        private void NuovoEnteIntegrazione()
        {
            IntegrazioneCorrente = new Aziendeentiintegrazioni();
            IntegrazioneCorrente.IdAziendeenti = AziendaEnteCorrente.Id;
        }
        public bool CanCancellaEnteIntegrazione()
        {
            if (IntegrazioneCorrente == null) return false;
            return IntegrazioneCorrente.Id != 0;
        }
        private void CancellaEnteIntegrazione()
        {
            // The selection is cleared only if the delete succeeded, but the list is reloaded
            // either way so it matches storage.
            if (provider.CancellaIntegrazione(IntegrazioneCorrente)) IntegrazioneCorrente = null;
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
        }

        public bool CanAggiornaEnteIntegrazione()
        {
            if (IntegrazioneCorrente == null) return false;
            return IntegrazioneCorrente.IsValid;
        }
        private void AggiornaEnteIntegrazione()
        {
            if (provider.AggiornaIntegrazione(IntegrazioneCorrente))
            {
                // Only integrations with this code offer the arrears calculation. The registration
                // period defaults to the integration's end year and month and can be changed in
                // the dialog; the dialog clears the current record to signal a cancel.
                if (IntegrazioneCorrente.CodiceDM == "L239")
                {
                    if (MessageBox.Show("Vuoi il calcolo degli arretrati?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                    {
                        RiduzioneEdileCorrente = new RiduzioneEdili();
                        RiduzioneEdileCorrente.AnnoRegistrazione = IntegrazioneCorrente.AnnoFine;
                        RiduzioneEdileCorrente.MeseRegistrazione = IntegrazioneCorrente.MeseFine;
                        var p = new WPFArretratiParitaGenere(this);
                        p.ShowDialog();
                        if (RiduzioneEdileCorrente == null) return;
                        ObservableCollection<RiduzioneEdiliStampa> LStampa = new ObservableCollection<RiduzioneEdiliStampa>();
                        decimal Imponibile = IntegrazioneCorrente.Imponibile.ToDecimal();
                        // Periods are encoded as year*100+month so they compare as plain integers,
                        // for example March 2023 becomes 202303.
                        int DaAnnoMese = RiduzioneEdileCorrente.AnnoInizio * 100 + RiduzioneEdileCorrente.MeseInizio;
                        int AAnnoMese = RiduzioneEdileCorrente.AnnoFine * 100 + RiduzioneEdileCorrente.MeseFine;
                        int DataRegistrazione = RiduzioneEdileCorrente.AnnoRegistrazione * 100 + RiduzioneEdileCorrente.MeseRegistrazione;


                        // The provider fills the print list; an empty list means nothing was
                        // calculated and no report is offered.
                        provider.CalcoloArretratiParitaGenere(IntegrazioneCorrente.IdAziendeenti, DaAnnoMese, AAnnoMese, DataRegistrazione, Imponibile, LStampa);

                        if (LStampa.Count() > 0)
                        {
                            // Sorted by tax code and then month so each person's quotas appear
                            // together in period order on the report.
                            LStampa = new ObservableCollection<RiduzioneEdiliStampa>(LStampa.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                            // Declining the print leaves the method early, so the current
                            // integration is not cleared and the list is not reloaded in that
                            // case.
                            if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                            var listaparametri = new List<ParametriReport>();
                            var inte = new ParametriReport();
                            inte.Nome = "Intestazione";
                            inte.Valore = "Riepilogo arretrati certificazione parità di genere ";
                            inte.Valore += "Azienda " + AziendaCorrente.RagionprineVane;
                            listaparametri.Add(inte);
                            ElsatixRepo s = new ElsatixRepo("Aziende", LStampa, "AziendeRiduzioniEdiliStampa.rdlc", listaparametri);
                            s.ShowDialog();

                        }

                    }
                }
                // Reached only when the save succeeded: the selection is cleared and the list
                // reloaded from storage.
                IntegrazioneCorrente = null;
                IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            }
        }
           
        
        private void EsciIntegrazione()
        {
            InfoPage.CambiaPage<UCAziendeEnti>(ListaUC,this);
        }

    
        public bool CanAziendeEntiReferente()
        {
            // The single contact screen is available only when the body has a nonzero value in
            // this field.
            if (AziendaEnteCorrente == null || AziendaEnteCorrente.DACida.IsNullOrZero()) return false;
            return true;
        }
        private void AziendeEntiReferente()
        {
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);
            InfoPage.CambiaPage<UCAziendeEntiReferenteUnico>(ListaUC, this);
        }

        private void NuovoEntiReferente()
        {
            AziendeEntiReferenteUnicoCorrente = new Aziendeentireferenteunico();
            AziendeEntiReferenteUnicoCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
        }
        public bool CanCancellaEntiReferente()
        {
            if (AziendeEntiReferenteUnicoCorrente == null) return false;
            return AziendeEntiReferenteUnicoCorrente.Id != 0;
        }
        private void CancellaEntiReferente()
        {
            if (provider.CancellaAziendeEntiReferenteUnico(AziendeEntiReferenteUnicoCorrente)) AziendeEntiReferenteUnicoCorrente = null;
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);
        }

        /// <summary>
        /// Yes limits the retrieval to the current company, No extends it (the flag passed is true
        /// only for No), Cancel does nothing. The monthly data is serialised to XML under a name
        /// built for the current year and month, then handed to the validator.
        /// </summary>
        private void RecuperoCaratteristiche()
        {
            var x = MessageBox.Show("Singola azienda", TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (x != MessageBoxResult.Cancel)
            {
                DenunceMensili dm = provider.GetDatiRecuperoCaratContr(AziendaCorrente.Id, x == MessageBoxResult.No);
                string filedarecuperare = Entratel.NomeFileTelematici("UNIEMENS", null, DateTime.Now.Year, DateTime.Now.Month, "M", "CC");
                ControlliTelematici.Model.ControlliTelematici CT = provider.GetControllo("UNIEMENS");
                // The shared folder for the current database and control type is created if
                // missing before anything is written there.
                string percorso = @"\\" + NomeServer + @"\" + NomeCartellaCondivisa + @"\Telematici\" + DatabaseCorrente + @"\" + CT.Cartella;
                if (!Directory.Exists(percorso))
                {
                    Directory.CreateDirectory(percorso);
                }
                // Any file with the same name is removed first, so the new XML is never written
                // onto the tail of an older one.
                if (File.Exists(filedarecuperare))
                {
                    File.Delete(filedarecuperare);
                }
                StreamWriter sw2 = new StreamWriter(filedarecuperare);
                XmlSerializer src2 = new XmlSerializer(typeof(DenunceMensili));
                src2.Serialize(sw2, dm);
                sw2.Flush();
                sw2.Close();

                scaricocaratteristichecontr(filedarecuperare);

                MessageBox.Show("Completato scarico caratteristiche contributive");
            }

        }
        /// <summary>
        /// Runs the contribution validator in check mode on the given file, waits for it to finish,
        /// then reads the contribution positions it produced and stores the contribution and
        /// authorisation codes for each registration number.
        /// </summary>
        private void scaricocaratteristichecontr(string filedacontrollare)
        {
            FileInfo fi = new FileInfo(filedacontrollare);
            string sfilename = fi.Name.Replace(fi.Extension, "");
            string percfile = fi.Directory?.ToString() + "\\" + InfoGlobali.NomeTerminale + "\\";
            string percfileout = percfile + "Controllati";
            string percfileout2 = percfile + "Logs";
            if (!Directory.Exists(percfile)) Directory.CreateDirectory(percfile);
            if (!Directory.Exists(percfileout)) Directory.CreateDirectory(percfileout);
            if (!Directory.Exists(percfileout2)) Directory.CreateDirectory(percfileout2);
            // These three folders are per terminal and are emptied before each run, so output left
            // by an earlier check cannot be read as the result of this one.
            foreach (var item in Directory.GetFiles(percfile)) File.Delete(item);
            foreach (var item in Directory.GetFiles(percfileout)) File.Delete(item);
            foreach (var item in Directory.GetFiles(percfileout2)) File.Delete(item);

            string percfileoutlog = percfileout2 + "\\valida_Output.xml";
            UniEMensIndivAutoInterface uniEMensIndivAutoInterface = new UniEMensIndivAutoInterface();
            uniEMensIndivAutoInterface.Ambiente = new UniEMensIndivAutoInterfaceAmbiente();
            uniEMensIndivAutoInterface.FileDaElaborare = new UniEMensIndivAutoInterfaceFileDaElaborare();
            uniEMensIndivAutoInterface.FileDaElaborare.Modalita = ModalitaEsecuzione.Check;
            string UniempPathOutput = fi.Directory?.ToString() + "\\Controllati";
            if (!Directory.Exists(UniempPathOutput)) Directory.CreateDirectory(UniempPathOutput);
            uniEMensIndivAutoInterface.Ambiente.PercorsoFileTemporanei = fi.Directory?.ToString() + "\\Temp";
            // Leftover subfolders in Temp are removed because the result folder is found
            // afterwards by looking for the first dash-named subfolder there; an older one could
            // be picked up instead.
            foreach (var item in Directory.GetDirectories(fi.Directory?.ToString() + "\\Temp")) Directory.Delete(item, true);
            var UniempPathInail = fi.Directory?.ToString() + "\\Esito";
            if (!Directory.Exists(UniempPathInail)) Directory.CreateDirectory(UniempPathInail);
            uniEMensIndivAutoInterface.Ambiente.PercorsoOutput = percfileout;
            uniEMensIndivAutoInterface.FileDaElaborare.Percorso = percfile;

            XmlSerializer mySerializer = new XmlSerializer(typeof(UniEMensIndivAutoInterface));
            string xmlfile = percfile + "valida.xml";
            StreamWriter myWriter = new StreamWriter(xmlfile);
            mySerializer.Serialize(myWriter, uniEMensIndivAutoInterface);
            myWriter.Flush();
            myWriter.Close();
            RiposizionaDirectory();
            Process process = new Process();
            process.StartInfo.WorkingDirectory = CartellaControlloUniemens(@".\Eseguibili");
            // The executable path is relative and depends on the version setting; in debug mode
            // both the working folder and the executable come from the server's debug share
            // instead.
            process.StartInfo.FileName = @".\Eseguibili\inps-controlli-uniemens-auto" + VersioneUniemens + @"\INPS.ValidatoreAuto";
            if (ModalitaDebug)
            {
                process.StartInfo.WorkingDirectory = CartellaControlloUniemens(@"\\" + NomeServer + @"\debug");
                process.StartInfo.FileName = @"\\" + NomeServer + @"\debug\inps-controlli-uniemens-auto" + VersioneUniemens + @"\INPS.ValidatoreAuto";
            }
            process.StartInfo.UseShellExecute = false;
            process.StartInfo.Arguments = "interface --file \"" + xmlfile + "\"";
            process.StartInfo.CreateNoWindow = false;
            // The file to check is copied into the per-terminal input folder only after that
            // folder has been emptied above and the interface file written; the validator reads
            // every file in that folder.
            percfile += fi.Name;
            fi.CopyTo(percfile);
            process.Start();

            // The validator writes bridator log into the Logs folder, and the first change there is
            // taken as the end of the check. The wait also ends if the process exits first, so a
            // run that writes no log does not hang the loop.
            var vigilante = new FileSystemWatcher();

            vigilante.Path = percfileout2;
            vigilante.NotifyFilter = NotifyFilters.LastWrite;
            vigilante.Filter = "*.*";
            bool controlloterminato = false;
            vigilante.Changed += (obj, args) =>
            {
                process.Close();
                controlloterminato = true;
            };

            vigilante.EnableRaisingEvents = true;
            while (!controlloterminato && !process.HasExited) System.Threading.Thread.Sleep(100);

            // The validator leaves bridator working data in a subfolder of Temp whose name contains a
            // dash, and the contribution file sits one level further down in another dash-named
            // folder; the first match at each level is taken.
            string percunaiemp = Directory.GetDirectories(fi.Directory?.ToString() + "\\Temp").FirstOrDefault(x => x.Contains("-"));

            if (!string.IsNullOrEmpty(percunaiemp))
            {
                var oo = Directory.GetDirectories(percunaiemp);
                string pc = string.Empty;
                foreach (var item in oo)
                {
                    DirectoryInfo dd = new DirectoryInfo(item);
                    if (dd.Name.Contains("-"))
                    {
                        pc = dd.FullName;
                        break;
                    }
                }
                if (!string.IsNullOrEmpty(pc))
                {
                    var ff = new FileInfo(pc + "\\CCPosContributive.csv");

                    if (ff.Exists)
                    {
                        using (StreamReader sr = new StreamReader(ff.FullName))
                        {
                            var xx = sr.ReadToEnd();
                            // The first line of the file is a header and is skipped, as are empty
                            // lines such as the one after a trailing newline. Columns are split on
                            // semicolons: column 0 is the registration number, column 2 the
                            // contribution code and column 3 the authorisation code, so every data
                            // line needs at least four fields.
                            var aa = xx.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
                            foreach (var line in aa)
                            {
                                if (line != aa.First() && line.Length > 0)
                                {
                                    var col = line.Split(';');
                                    provider.AggiornaCaratteristiche(col[0], col[2], col[3]);
                                    // Every row updates the database, but only the row whose
                                    // registration number equals the open body's also updates the
                                    // in-memory copy, so the screen shows the new values without a
                                    // reload.
                                    if (col[0] == AziendaEnteCorrente.Matricola)
                                    {
                                        AziendaEnteCorrente.Csc = col[2];
                                        AziendaEnteCorrente.CodAutorizzazione = col[3];

                                    }
                                }
                            }
                        }
                    }
                }
            }
        }
        public bool CanAggiornaEntiReferente()
        {
            if (AziendeEntiReferenteUnicoCorrente == null) return false;
            return true;
        }

        private void AggiornaEntiReferente()
        {
            if (provider.AggiornaAziendeEntiReferenteUnico(AziendeEntiReferenteUnicoCorrente)) AziendeEntiReferenteUnicoCorrente = null;
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);

        }

       

        public void CaricaDatiAziendeInailPosizioni()
        {
            LAziendeInailPosizioni = provider.GetAziendeInailPosizioni(AziendaCorrente.Id);
        }

        private void NuovoAziendeInailPosizioni()
        {
            AziendaInailPosizioniCorrente = new Aziendeinailposizioni();
            AziendaInailPosizioniCorrente.Azienda = AziendaCorrente;
            VediPageAziendeInailPosizioni();
            // A new position has no id yet, so the annual data panel is disabled until the
            // position has been saved.
            StackPanelBoolProperty = false;
            Pannello.IsEnabled = false;
        }

        public void VediPageAziendeInailPosizioni()
        {
            if (AziendaInailPosizioniCorrente.Id != 0) AziendaInailPosizioniCorrente = AziendaInailPosizioniCorrente.Clone() as Aziendeinailposizioni;
            InfoPage.VediPage<UCAziendeInailPosizioni>(ListaUC, this);
            CreaPannelloAziende(TipoPannello.Inail);
            PannelloAttivo = "Inail dati annuali";
            Pannello.IsEnabled = true;
            // The panel is registered once per name; bridator stored value later decides whether saving
            // keeps the page open.
            if (!ExistsdUCPannello(PannelloAttivo)) dctUCPannello.Add(PannelloAttivo, true);

        }
        private void AggiornaAziendeInailPosizioni()
        {
            provider.AggiornaAziendaInailPosizioni(AziendaInailPosizioniCorrente);
            // If the annual data panel is marked active the page stays open after saving so yearly
            // data can be added; otherwise the page closes.
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            Pannello.IsEnabled = true;
            if (!StackPanelBoolProperty) Esci();
        }

        private bool CanAggiornaAziendeInailPosizioni()
        {
            if (AziendaInailPosizioniCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailPosizioniCorrente.Descrizione);
        }

        private void CancellaAziendeInailPosizioni()
        {
            // Deleting a position also removes bridator linked tables, hence the stronger warning; No
            // is the default button.
            if (MessageBox.Show("Confermi la cancellazione della posizione inail e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailPosizioni(AziendaInailPosizioniCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailPosizioni()
        {
            if (AziendaInailPosizioniCorrente == null) return false;
            return AziendaInailPosizioniCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailPosizioniAnni()
        {
            LAziendeInailPosizioniAnni = provider.GetAziendeInailPosizioniAnni(AziendaInailPosizioniCorrente.Id);
        }

        private void NuovoAziendeInailPosizioniAnni()
        {
            AziendaInailPosizioniAnniCorrente = new Aziendeinailposizionianno();
            AziendaInailPosizioniAnniCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            AziendaInailPosizioniAnniCorrente.swAutotrasportoRiduzioni = false;
            VediPageAziendeInailPosizioniAnni();
        }

        public void VediPageAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente.Id != 0) AziendaInailPosizioniAnniCorrente = AziendaInailPosizioniAnniCorrente.Clone() as Aziendeinailposizionianno;
            InfoPage.VediPage<UCAziendeInailPosizioniAnno>(ListaUC, this);
        }
        private void AggiornaAziendeInailPosizioniAnni()
        {
            // Only new records are checked for a duplicate year, against the list loaded for the
            // current position; an existing record may keep bridator year.
            if (AziendaInailPosizioniAnniCorrente.Id == 0)
            {
                var a = LAziendeInailPosizioniAnni.FirstOrDefault(z => z.Anno == AziendaInailPosizioniAnniCorrente.Anno);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo anno.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailPosizioniAnni(AziendaInailPosizioniAnniCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente == null) return false;
            // A year of zero means no year has been entered, so saving is disabled.
            return AziendaInailPosizioniAnniCorrente.Anno != 0;
        }

        private void CancellaAziendeInailPosizioniAnni()
        {
            if (MessageBox.Show("Confermi la cancellazione dei dati annuali della posizione inail?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailPosizioniAnni(AziendaInailPosizioniAnniCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente == null) return false;
            return AziendaInailPosizioniAnniCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailArtigiani()
        {
            LAziendeInailArtigiani = provider.GetAziendeInailArtigiani(AziendaInailPosizioniCorrente.Id);
        }

        private void NuovoAziendeInailArtigiani()
        {
            AziendaInailArtigianiCorrente = new Aziendeinailartigiani();
            AziendaInailArtigianiCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            VediPageAziendeInailArtigiani();
        }

        public void VediPageAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente.Id != 0) AziendaInailArtigianiCorrente = AziendaInailArtigianiCorrente.Clone() as Aziendeinailartigiani;
            InfoPage.VediPage<UCAziendeInailArtigiani>(ListaUC, this);
        }
        private void AggiornaAziendeInailArtigiani()
        {
            // New artisans are rejected when the loaded list already has the same tax code.
            if (AziendaInailArtigianiCorrente.Id == 0)
            {
                var a = LAziendeInailArtigiani.FirstOrDefault(z => z.CodiceFiscale == AziendaInailArtigianiCorrente.CodiceFiscale);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo artigiano.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailArtigiani(AziendaInailArtigianiCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailArtigianiCorrente.CodiceFiscale);
        }

        private void CancellaAziendeInailArtigiani()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailArtigiani(AziendaInailArtigianiCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente == null) return false;
            return AziendaInailArtigianiCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailContributi()
        {
            LAziendeInailContributi = provider.GetAziendeInailContributi(AziendaInailPosizioniCorrente.Id);
        }
        private void NuovoAziendeInailContributi()
        {
            AziendaInailContributiCorrente = new Aziendeinailcontributi();
            AziendaInailContributiCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            VediPageAziendeInailContributi();
        }

        public void VediPageAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente.Id != 0) AziendaInailContributiCorrente = AziendaInailContributiCorrente.Clone() as Aziendeinailcontributi;
            InfoPage.VediPage<UCAziendeInailContributi>(ListaUC, this);
        }
        private void AggiornaAziendeInailContributi()
        {
            // New contributions are rejected when the loaded list already has the same code.
            if (AziendaInailContributiCorrente.Id == 0)
            {
                var a = LAziendeInailContributi.FirstOrDefault(z => z.Sigla == AziendaInailContributiCorrente.Sigla);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo contributo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailContributi(AziendaInailContributiCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailContributiCorrente.Sigla);
        }

        private void CancellaAziendeInailContributi()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailContributi(AziendaInailContributiCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente == null) return false;
            return AziendaInailContributiCorrente.Id != 0;
        }

        public void CaricaDatiAziendeSedi()
        {
            LAziendeSedi = provider.GetAziendeSedi(AziendaCorrente.Id);
            LAziendeSediView = CollectionViewSource.GetDefaultView(LAziendeSedi);
            // The filter is attached only when filter text is present; otherwise the view shows
            // every office.
            if (!string.IsNullOrEmpty(FiltroSedi))LAziendeSediView.Filter = LAziendeSediViewFiltroDescrizione;
        }

        private void NuovoAziendeSedi()
        {
            AziendaSedeCorrente = new Aziendesedi();
            AziendaSedeCorrente.Azienda = AziendaCorrente;
            AziendaSedeCorrente.Anagrafica = null;
            // Only the first office of a company can reuse the company's own registry record;
            // later offices, or a No answer, get a new registry record of subject type "05".
            if (LAziendeSedi.Count() == 0)
            {
                if (MessageBox.Show("Stessa anagrafica dell'azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    AziendaSedeCorrente.Anagrafica = AziendaCorrente.Anagrafica;
            }
            if (AziendaSedeCorrente.Anagrafica == null)
            {
                AziendaSedeCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                AziendaSedeCorrente.Anagrafica.TipoSoggetto = "05";
            }
            VediPageAziendeSedi();
        }

        public void VediPageAziendeSedi()
        {
            if (AziendaSedeCorrente.Id != 0) AziendaSedeCorrente = AziendaSedeCorrente.Clone() as Aziendesedi;
            InfoPage.VediPage<UCAziendeSedi>(ListaUC, this);
        }
        private void AggiornaAziendeSedi()
        {
            provider.AggiornaAziendaSedi(AziendaSedeCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeSedi()
        {
            // An office needs a registry record with a company name before it can be saved.
            if (AziendaSedeCorrente == null) return false;
            if (AziendaSedeCorrente.Anagrafica == null) return false;
            return !string.IsNullOrEmpty(AziendaSedeCorrente.Anagrafica.RagionprineVane);
        }

        private void CancellaAziendeSedi()
        {
            if (MessageBox.Show("Confermi la cancellazione della sede?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaSedi(AziendaSedeCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeSedi()
        {
            if (AziendaSedeCorrente == null) return false;
            return AziendaSedeCorrente.Id != 0;
        }

        private bool LAziendeSediViewFiltroDescrizione(object item)
        {
            Aziendesedi row = (Aziendesedi)item;
            // With no filter text nothing matches. The comparison is upper-cased on both sides so
            // it ignores letter case.
            if (row == null || FiltroSedi == null) return false;
            return row.Anagrafica.RagionprineVane.ToUpper().Contains(FiltroSedi.ToUpper());
        }

    }
}
