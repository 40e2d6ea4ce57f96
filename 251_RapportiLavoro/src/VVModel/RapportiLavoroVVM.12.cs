/*
 * Generates the UniLav communication files for the rows in ListaUnilav, validates them, zips them,
 * lets the user save the archive and then writes the outcome back to the employment relationships
 * through provider. CaricaPerDataUnilav fills ListaUnilav, and FileUnilav later reads it. The
 * remaining methods swap the detail panel held in UCCorrente, or manage the yearly 730
 * tax-assistance data. Those 730 methods share DatiAssistenzaFiscale, ListaAnni730,
 * Anno730Corrente and AssistenzaFiscaleCorrente, and CaricaDati730 reloads all four after every
 * save, delete or recalculation.
 */
using Controlli;
using LibreriaPaghe;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Enums;
using RapportiLavoro.Model;
using RapportiLavoro.ReportWord.DataAccess;
using RapportiLavoro.VM;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Controls;
using System.Windows;
using System.Xml.Serialization;
using System.Xml.Schema;
using System.Xml.Xsl;
using Unilav.DataAccess;
using Unilav.VVModel;
using Libreria;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Expects ListaUnilav to be filled already, usually by CaricaPerDataUnilav. Outside the
        /// Distacco case, First() throws if the list is empty. Records are changed only after the
        /// files are built and the zip has been saved.
        /// </summary>
        private void FileUnilav()
        {
            DateTime? init = DataTermineUnilav;

            // For Proroga, DataTermineUnilav is preset to the current moment before the dialog
            // opens. If the dialog does not report success, nothing is generated and nothing is
            // updated.
            if (TipoUnilavCorrente==(int)TipoUnilav.Proroga)
            {
                var assunzione = new WpfProroga(this);
                assunzione.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                DataTermineUnilav = DateTime.Now;
                if (!assunzione.ShowDialog()) return;
            }

            // Distacco only opens its own window with a fresh DatiDistacco. None of the folder,
            // file, zip or record steps below run for it.
            if (TipoUnilavCorrente==(int)TipoUnilav.Distacco)
            {
                DatiDistaccoCorrente=new DatiDistacco();
                var dettagliDistacco = new WPFUnilavDistacco(this);
                dettagliDistacco.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                dettagliDistacco.ShowDialog();
            }
            else
            {
                UnilavProvider unilavPro = new UnilavProvider();

                // The professional type is read from the first row's activity only, and that one
                // value decides for the whole batch. The value "999" stops the method before the
                // folder is touched.
                string tipoProfessionista = unilavPro.GetTipoProfessionista(ListaUnilav.First().Attivita.Id);

                if (tipoProfessionista == "999")
                {
                    MessageBox.Show("Impostare il tipo professionista");
                    return;
                }

                bool isvalid = false;
                ErroriXMLUnilav = string.Empty;
                var unilavVM = new UnilavVVM();
                bool ok = true;
                Assembly asm = Assembly.GetAssembly(typeof(UnilavVVM));
                XmlSerializer serializer = new XmlSerializer(typeof(XmlSchema));
                string path = string.Empty;

                // Builds a per-user folder under the shared server folder. The path ends with a
                // backslash, which the file names and the zip name below depend on.
                path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Unilav\" + InfoGlobali.CodiceUtente + @"\";
                if (!Directory.Exists(path)) Directory.CreateDirectory(path);

                // Empties the folder first, so the later *.xml enumeration and the zip contain
                // only files written in this run. Any earlier zip is removed as well.
                foreach (string file in Directory.GetFiles(path)) File.Delete(file);

                if (TipoUnilavCorrente == (int)TipoUnilav.Assunzione)
                {
                    // Warns about minors but does not block. A row is listed when the 18th
                    // birthday falls after DataUnilav. For example, someone who turns 18 one day
                    // after DataUnilav is listed.
                    bool isminorenne = false;
                    var minorenni = new StringBuilder("Attenzione i seguenti dipendenti sono minorenni" + Environment.NewLine);
                    foreach (RapportiLavoroUnilav item in ListaUnilav)
                    {
                        if (item.DataNascita.AddYears(18) > DataUnilav)
                        {
                            isminorenne = true;
                            minorenni.Append(item.CognomeNome + Environment.NewLine);
                        }
                    }
                    if (isminorenne) MessageBox.Show(minorenni.ToString());
                }

                if (TipoUnilavCorrente == (int)TipoUnilav.ComunicazioniDatoriali)
                {
                    ObservableCollection<int?> listaidrapporti;
                    // Whether the ids come from IdRapportoLavoro or from Attivita.IdRapportoLavoro
                    // is decided by the first row alone. The choice then applies to every row.
                    if (ListaUnilav.First().IdRapportoLavoro != null) listaidrapporti = new ObservableCollection<int?>(from x in ListaUnilav select x.IdRapportoLavoro);
                    else listaidrapporti = new ObservableCollection<int?>(from x in ListaUnilav select (int?)x.Attivita.IdRapportoLavoro);

                    // This case writes one combined file for all rows instead of one file per row.
                    string path1 = path + "Vardatori.xml";

                    // The check runs after the folder has been emptied, so returning here leaves
                    // the folder empty.
                    if (AziendaVardatori == null || TipoVardatori == null) { MessageBox.Show("Precedente datore di pelrelix tipo VARDATORI entrambi obbligatori");return; }

                    // This branch does no XSD validation, so isvalid stays false and no
                    // confirmation is asked before zipping.
                    unilavVM.CreaVardatori(listaidrapporti, path1, dataunilav, TipoVardatori.Codice, DataTermineUnilav, TipoVardatori.Codice, comprecunilav, AziendaVardatori.Id, swAdeguamentoMinimoANPAL);

                }
                else
                {
                    foreach (RapportiLavoroUnilav rapportoUnilav in ListaUnilav)
                    {
                        string path1 = path;

                        // Each file is named after the person's name and fiscal code. Two rows
                        // with the same pair would write to the same file, and the later row would
                        // replace the earlier one.
                        path1 += rapportoUnilav.CognomeNome + " " + rapportoUnilav.CodiceFiscale + ".xml";

                        // The default causale is "01". When both Rettifica and Annullamento are
                        // set, Rettifica wins with "03". Urgente overrides both with "07".
                        // Example: Rettifica and Urgente both set gives "07", and ComPrecUnilav is
                        // kept.
                        string causale = "01";
                        if (RettificaUnilav.GetValueOrDefault() || AnnullamentoUnilav.GetValueOrDefault())
                        {
                            causale = RettificaUnilav.GetValueOrDefault() ? "03" : "04";
                        }
                        if (UrgenteUnilav.GetValueOrDefault()) causale = "07";
                        // The reference to a previous communication is cleared only when the
                        // causale is still "01". That also changes the shared property for every
                        // later row.
                        if (causale == "01") ComPrecUnilav = null;

                        // Crea writes the XML to path1 and sets unilavVM.Unimare. The schema
                        // choice just below reads that flag.
                        unilavVM.Crea(rapportoUnilav.Attivita.Id,
                            (TipoUnilav)TipoUnilavCorrente,
                            path1,
                            DataUnilav,
                            TipoLicenziamentoUnilav,
                            DataTermineUnilav,
                            causale,
                            ComPrecUnilav,
                            rapportoUnilav.TipologiaContrattuale,
                            rapportoUnilav.QualificaProfessionale,
                            TipoStagionaleUnilav,
                            GiornateAgricoliUnilav,
                            ForzaMaggioreUnilav,
                            swAdeguamentoMinimoANPAL);

                        Stream sw;
                        // The schema is chosen again after every Crea, because Unimare may differ
                        // from row to row. The embedded resource is then deserialized into an
                        // XmlSchema.
                        if (!unilavVM.Unimare) sw = asm.GetManifestResourceStream("Unilav.UniLav.xsd");
                        else sw = asm.GetManifestResourceStream("Unilav.UNIMARE.xsd");
                        XmlSchema schema = (XmlSchema)serializer.Deserialize(sw);

                        // IsValid and ErroriXML are read straight after each Valida call, so they
                        // describe only the file just written.
                        ValidatoreXML.Valida(path1, schema);
                        if (!ValidatoreXML.IsValid)
                        {
                            // isvalid becomes true as soon as any file fails. The header text is
                            // added once, and the errors of every failing file are appended below
                            // it.
                            isvalid = true;
                            if (string.IsNullOrEmpty(ErroriXMLUnilav)) ErroriXMLUnilav = "Errori di validazione:" + Environment.NewLine;
                            ErroriXMLUnilav += ValidatoreXML.ErroriXML;
                        }
                    }
                }

                // Answering No leaves ok false, so no zip is made and no record is changed. The
                // XML files stay in the folder.
                if (isvalid)
                {
                    MessageBoxResult result = MessageBox.Show("Il file presenta errori di validazione. Confermi la creazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    ok = result == MessageBoxResult.Yes;
                }

                if (ok)
                {
                    // Collects every XML file now in the folder: one per row, or just
                    // Vardatori.xml in the ComunicazioniDatoriali case.
                    ArrayList filepaths = new ArrayList();

                    foreach (string path1 in Directory.EnumerateFiles(path, "*.xml"))
                    {
                        filepaths.Add(path1);
                    }

                    // The suffix names both the zip and the default name offered in the save
                    // dialog.
                    string suffisso = "Unilav";
                    if (TipoUnilavCorrente == (int)TipoUnilav.ComunicazioniDatoriali) suffisso = "Vardatori";

                    // The folder is passed without bridator trailing backslash. The zip path gets an
                    // extra backslash, which gives a doubled separator after the folder.
                    Zip.ZipFiles(path.Substring(0, path.Length - 1), path + @"\" + suffisso + ".zip", filepaths);

                    if (string.IsNullOrEmpty(path)) return;
                    // An empty result ends the method: the zip stays in the work folder and no
                    // relationship is updated.
                    string fileSave = Varie.SalvaFile(path, suffisso, "zip");
                    if (string.IsNullOrEmpty(fileSave)) return;
                    // Both paths are upper-cased so that choosing the work folder itself, in any
                    // letter case, counts as the same file. In that case the zip is left where it
                    // is. A different target is first deleted if it exists, and then the zip is
                    // moved onto it.
                    string pathzip = (path + suffisso + ".zip").ToUpper();
                    string filesave = fileSave.ToUpper();

                    if (string.Compare(pathzip, filesave) != 0)
                    {
                        if (File.Exists(fileSave)) File.Delete(fileSave);
                        File.Move(path + suffisso + ".zip", fileSave);
                    }

                    // Runs only after a successful save. Each row is handled by the current UniLav
                    // type, and types not listed below change nothing.
                    foreach (var item in ListaUnilav)
                    {
                        switch ((TipoUnilav)TipoUnilavCorrente)
                        {
                            case TipoUnilav.Assunzione:
                                {
                                    // For Assunzione, a row whose existing relationship has a
                                    // different hiring date gets a new relationship copied from
                                    // it. Otherwise the current relationship only has its empty
                                    // fields completed.
                                    if (item.RapportoLavoro!=null && item.RapportoLavoro.DataAssunzione != DataUnilav)
                                    {
                                        // A fresh copy is loaded as the template. Setting Id to 0
                                        // makes it a new record, and the code then relies on the
                                        // save filling nuovorapporto.Id, which it uses for the
                                        // activity.
                                        var nuovorapporto = provider.GetRapportoLavoro(item.RapportoLavoro.Id);
                                        // Skips the creation when the company already has a
                                        // relationship for this person on DataUnilav, so running
                                        // the batch again does not add a duplicate.
                                        if (!provider.EsisteRapporto(AziendaFiltro.Id, item.IdAnagrafe, DataUnilav))
                                        {
                                            nuovorapporto.Id = 0;
                                            // The new relationship takes the company's next hiring
                                            // progressive number.
                                            nuovorapporto.ProgressivoAssunzione = provider.GetProgressivoAssunzioni(IdAziendaCorrente.Value);
                                            nuovorapporto.DataAssunzione = DataUnilav;
                                            // Accrual, treasury, extension and incentive values
                                            // belong to the old relationship and are cleared. The
                                            // treasury start month and year are taken from
                                            // DataUnilav instead.
                                            nuovorapporto.AccantonamentoAzienda2000 = null;
                                            nuovorapporto.AccantonamentoFondi2000 = null;
                                            nuovorapporto.MesiAnzianita2000TempoParziale = null;
                                            nuovorapporto.MesiAnzianita2000TempoParzialeUtili = null;
                                            nuovorapporto.MesiAnzianita2000TempoPieno = null;
                                            nuovorapporto.ArretratiTesoreria = null;
                                            nuovorapporto.MeseInizioVersamentoTesoreria = null;
                                            nuovorapporto.MeseInizioTesoreria = DataUnilav.Month;
                                            nuovorapporto.AnnoInizioTesoreria = DataUnilav.Year;
                                            nuovorapporto.DataLicenziamento = null;
                                            nuovorapporto.DataProroga = null;
                                            nuovorapporto.DataProroga2 = null;
                                            nuovorapporto.DataProroga3 = null;
                                            nuovorapporto.DataProroga4 = null;
                                            nuovorapporto.DataProroga5 = null;
                                            nuovorapporto.DataTerminePrevista = DataTermineUnilav;
                                            // Only for TipoPaghe "E", and only when
                                            // DataTermineUnilav passes the IsNullOrZero check
                                            // negatively, is the planned end also stored as the
                                            // termination date.
                                            if (item.Attivita.AziendeAttivita.TipoPaghe=="E" && !DataTermineUnilav.IsNullOrZero()) nuovorapporto.DataLicenziamento = DataTermineUnilav;
                                            nuovorapporto.DataAnzianita = null;
                                            nuovorapporto.Stato = "F";
                                            // The UniLav values below replace the copied ones only
                                            // when they are filled in.
                                            if (!string.IsNullOrEmpty(TipoStagionaleUnilav)) nuovorapporto.TipoStagionali = TipoStagionaleUnilav;
                                            nuovorapporto.ImportoExtra = null;
                                            if (!string.IsNullOrEmpty(TipoAssunzioneUniemensUnilav)) nuovorapporto.TipoAssunzioneUniemens = TipoAssunzioneUniemensUnilav;
                                            if (!string.IsNullOrEmpty(TipoLicenziamentoUniemensUnilav)) nuovorapporto.TipoLicenziamentoUniemens = TipoLicenziamentoUniemensUnilav;
                                            nuovorapporto.IncentivoArretrati = null;
                                            nuovorapporto.IncentivoArretrati2 = null;
                                            nuovorapporto.IncentivoCodiceEnte = null;
                                            nuovorapporto.IncentivoCodiceEnte2 = null;
                                            nuovorapporto.IncentivoDecorrenza = null;
                                            nuovorapporto.IncentivoDecorrenza2 = null;
                                            nuovorapporto.IncentivoImporto = null;
                                            nuovorapporto.IncentivoImporto2 = null;
                                            nuovorapporto.IncentivoScadenza = null;
                                            nuovorapporto.IncentivoScadenza2 = null;
                                            nuovorapporto.IncentivoTipo = null;
                                            nuovorapporto.IncentivoTipo2 = null;
                                            nuovorapporto.RestituzioneDecontribuzioneSUD = null;

                                            nuovorapporto.Id = 0;

                                            try
                                            {
                                                // FirstOrDefault yields null when no company
                                                // activity matches. Reading TipoPresenze then
                                                // throws, and the catch leaves the field empty.
                                                nuovorapporto.TipoPresenze = AttivitaAziendali.FirstOrDefault(x => x.Id == item.Attivita.AziendeAttivita.Id).TipoPresenze;
                                            }
                                            catch (NullReferenceException)
                                            {
                                                nuovorapporto.TipoPresenze = null;
                                            }

                                            // The activity is copied only if the new relationship
                                            // was saved. The copy is tied to the new Id, starts on
                                            // DataUnilav, has its seniority-step data reset, and
                                            // takes its typology and CP2021 code from the row.
                                            if (provider.AggiornaRapportiLavoro(item.IdAnagrafe, nuovorapporto))
                                            {
                                                Rapportilavorovarianti nuovaattivita = item.Attivita.Clone() as Rapportilavorovarianti;
                                                nuovaattivita.Id = 0;
                                                nuovaattivita.IdRapportoLavoro = nuovorapporto.Id;
                                                nuovaattivita.Decorrenza = DataUnilav;
                                                nuovaattivita.DataProssimoScatto = null;
                                                nuovaattivita.DecorrenzaScatti = null;
                                                nuovaattivita.NumeroScattiMaturati = null;
                                                nuovaattivita.TipologiaUnilav = item.TipologiaContrattuale;
                                                nuovaattivita.CP2021 = item.QualificaProfessionale;
                                                nuovaattivita.DataFine = null;
                                                nuovaattivita.DataProssimoScatto = null;
                                                if (GiornateAgricoliUnilav != null) nuovaattivita.GiornatePrevisteAgricoli = GiornateAgricoliUnilav;
                                                provider.AggiornaAttivita(nuovaattivita);
                                            }

                                            // An extra provider call, linking the old and new
                                            // relationship ids, is made only for the company with
                                            // this exact fiscal code.
                                            if (AziendaFiltro.CodiceFiscale == "01234567890") provider.AggiornaGPrapportilavoro(item.RapportoLavoro.Id, nuovorapporto.Id);
                                        }
                                    }
                                    else
                                    {
                                        // The relationship is reloaded only when the row has an id
                                        // and at least one UniLav value is set. Otherwise the copy
                                        // already on the row is used.
                                        if (item.IdRapportoLavoro != null && (TipoStagionaleUnilav != null || TipoAssunzioneUniemensUnilav != null || TipoLicenziamentoUniemensUnilav != null || DataTermineUnilav != null)) item.RapportoLavoro = provider.GetRapportoLavoro((int)item.IdRapportoLavoro);

                                        if (item.RapportoLavoro != null)
                                        {
                                            // Each field is filled only while it is still empty,
                                            // so values already stored are never overwritten.
                                            if (item.RapportoLavoro.TipoStagionali == null && TipoStagionaleUnilav != null) item.RapportoLavoro.TipoStagionali = TipoStagionaleUnilav;
                                            if (item.RapportoLavoro.TipoAssunzioneUniemens == null && TipoAssunzioneUniemensUnilav != null) item.RapportoLavoro.TipoAssunzioneUniemens = TipoAssunzioneUniemensUnilav;
                                            if (item.RapportoLavoro.TipoLicenziamentoUniemens == null && TipoLicenziamentoUniemensUnilav != null) item.RapportoLavoro.TipoLicenziamentoUniemens = TipoLicenziamentoUniemensUnilav;
                                            if (item.RapportoLavoro.DataTerminePrevista == null && DataTermineUnilav != null) item.RapportoLavoro.DataTerminePrevista = DataTermineUnilav;
                                            provider.AggiornaRapportiLavoro(item.IdAnagrafe, item.RapportoLavoro);
                                        }


                                    }

                                    break;
                                }
                            case TipoUnilav.Cessazione:
                                {
                                    // For Cessazione, IdRapportoLavoro is preferred. When it is
                                    // absent, the id of the relationship attached to the row is
                                    // used.
                                    Rapportilavoro rapporto;
                                    if (item.IdRapportoLavoro != null)
                                    {
                                        rapporto = provider.GetRapportoLavoro(item.IdRapportoLavoro.Value);
                                    }
                                    else rapporto = provider.GetRapportoLavoro(item.RapportoLavoro.Id);
                                    if (rapporto != null)
                                    {
                                        //non ho messo la clausola AND cessazione = null perchè dovrei cancellare prima quella già inserita
                                        rapporto.DataLicenziamento = DataUnilav;
                                        if (!string.IsNullOrEmpty(TipoLicenziamentoUniemensUnilav)) rapporto.TipoLicenziamentoUniemens = TipoLicenziamentoUniemensUnilav;
                                        // The success message appears once for every row saved,
                                        // not once per batch.
                                        if (provider.AggiornaRapportiLavoro(item.IdAnagrafe, rapporto)) finesincro();
                                    }
                                    break;
                                }
                            case TipoUnilav.Proroga:
                                {
                                    Rapportilavoro rapporto;
                                    // For Proroga, the attached relationship is used when present.
                                    // Otherwise the relationship is found by IdUltimoRapporto.
                                    if (item.RapportoLavoro != null) rapporto = provider.GetRapportoLavoro(item.RapportoLavoro.Id);
                                    else rapporto = provider.GetRapportoLavoro(item.IdUltimoRapporto);
                                    if (rapporto != null)
                                    {
                                        //gestione del massimo di 5 proroghe
                                        if (rapporto.DataProroga == null) rapporto.DataProroga = DataTermineUnilav;
                                        else
                                        {
                                            // Each earlier extension moves down one slot and the
                                            // new date goes into DataProroga. Example: with
                                            // DataProroga=A and DataProroga2=B set, the result is
                                            // DataProroga=new, DataProroga2=A, DataProroga3=B. Any
                                            // value already in DataProroga5 is lost.
                                            rapporto.DataProroga5 = rapporto.DataProroga4;
                                            rapporto.DataProroga4 = rapporto.DataProroga3;
                                            rapporto.DataProroga3 = rapporto.DataProroga2;
                                            rapporto.DataProroga2 = rapporto.DataProroga;
                                            rapporto.DataProroga = DataTermineUnilav;
                                        }
                                        rapporto.DataTerminePrevista = DataUnilav;
                                        if (provider.AggiornaRapportiLavoro(item.IdAnagrafe, rapporto))
                                        {
                                            // The agricultural days are written only after the
                                            // relationship has been saved, and only when a value
                                            // was entered.
                                            if (GiornateAgricoliUnilav != null) provider.AggiornaGiornateAgricole(rapporto.Id, GiornateAgricoliUnilav);
                                            finesincro();
                                        }
                                    }
                                    break;
                                }
                            default:
                                break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Called once for every relationship saved in the Cessazione and Proroga cases.
        /// </summary>
        private void finesincro()
        {
            MessageBox.Show("Rapporti di lavoro sincronizzati correttamente");
        }

        private void CaricaPerDataUnilav()
        {
            // Loads the rows for DataUnilav, the current type, the current company and the
            // activity filter. IdAziendaCorrente must have a value, because .Value throws
            // otherwise.
            ListaUnilav = provider.GetRapportiUnilav(DataUnilav, (TipoUnilav)TipoUnilavCorrente, IdAziendaCorrente.Value, FiltroAttivita);

            if (TipoUnilavCorrente==(int)TipoUnilav.Proroga)
            {
                foreach (var item in ListaUnilav)
                {
                    // Only a warning: rows with exactly five extensions stay in the list.
                    if (item.NumeroProroghe == 5) MessageBox.Show("Raggiunto numero massimo di proroghe per il dipendente " + item.CognomeNome);
                }
            }

            foreach (RapportiLavoroUnilav rapportoUnilav in ListaUnilav)
            {
                // Readable descriptions are looked up only for codes that are present. Rows
                // without a code keep whatever description they already had.
                if (!string.IsNullOrEmpty(rapportoUnilav.TipologiaContrattuale)) rapportoUnilav.DescrizioneTipologia = gettipologia(rapportoUnilav.TipologiaContrattuale);
                if (!string.IsNullOrEmpty(rapportoUnilav.QualificaProfessionale)) rapportoUnilav.DescrizioneQualifica = getcp2011(rapportoUnilav.QualificaProfessionale);
            }

            // The total is taken after the list is loaded, so it counts every row returned,
            // including the rows warned about above.
            TotaliUnilav = ListaUnilav.Count;
        }

        private void AggiungiUnilav()
        {
            // Adding a UniLav entry just reloads the UniLav data through CaricaDatiUnilav.
            CaricaDatiUnilav();
        }    

        public void GestioneAltriDati()
        {
            // Requesting the panel already shown does nothing, so its state is kept. UCCorrente
            // must not be null here.
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroAltriDati)) return;
            UCRapportiLavoroAltriDati uc = new UCRapportiLavoroAltriDati(this);
            UCCorrente = uc;
        }

        internal void CaricaProfiliSindacati()
        {
            // Uses the union id of the current relationship, so RapportoCorrente must be set.
            ListaProfiliSindacati = provider.GetProfiliSindacati(RapportoCorrente.IdSindacato);
        }

        public void GestioneAltriDati2()
        {
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroAltriDati2)) return;
            UCRapportiLavoroAltriDati2 uc = new UCRapportiLavoroAltriDati2(this);

            // Loads the employee's accounts and the company's accounts. An empty entry with Id 0
            // is put first in the company list, so it can be shown as no account selected.
            ContiCorrenti = provider.GetContiCorrenti(DipendenteCorrente.DatiAnagrafici.Id);
            // The selected company account is saved before the company list is replaced and
            // written back afterwards, so the stored choice survives the reload.
            int? contoselezionato = RapportoCorrente.IdContoCorrenteAzienda;
            ContiCorrentiAzienda = provider.GetContiCorrenti(AziendaFiltro.IdAnagrafica);
            ContiCorrentiAzienda.Insert(0, new Conticorrenti() { Id = 0, Iban = "" });
            RapportoCorrente.IdContoCorrenteAzienda = contoselezionato;
            // The default account is the first one flagged swPredefinito, or null if none is
            // flagged.
            ContoCorrentePredefinito = ContiCorrenti.FirstOrDefault(x => x.swPredefinito.GetValueOrDefault());
            UCCorrente = uc;
        }

        public void GestioneTFR()
        {
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroTFR)) return;
            UCRapportoLavoroTFR uc = new UCRapportoLavoroTFR(this);
            // Fund profiles are loaded only when the relationship has a fund. Otherwise
            // ListaProfiliFondi keeps its earlier content.
            if (RapportoCorrente.IdFondo != null)
                CaricaProfiliFondi();
            UCCorrente = uc;
        }

        public void CaricaProfiliFondi()
        {
            // Also called from outside this panel switch. Reads the fund of RapportoCorrente each
            // time it runs.
            ListaProfiliFondi = provider.GetProfiliFondi(RapportoCorrente.IdFondo);
        }

        /// <summary>
        /// Passes the relationship to the provider, which does the whole past TFR calculation.
        /// </summary>
        public void CalcolaTfrPregresso(Rapportilavoro rapportilavoro)
        {
            provider.CalcolaTfrPregresso(rapportilavoro);
        }

        public void GestioneAssistenzaFiscale()
        {
            ListaAnni730 = new ObservableCollection<int>();
            if (UCCorrente.GetType() == typeof(UCAssistenzaFiscale)) return;
            UCAssistenzaFiscale uc = new UCAssistenzaFiscale(this);
            UCCorrente = uc;
            ListaCaaf = provider.GetListaCaaf();
            DatiAssistenzaFiscale = new ObservableCollection<Rapportilavoro730>();
            // The current year is set before loading, so CaricaDati730 selects that year's row
            // when it exists.
            Anno730Corrente = AnnoCorrente;
            CaricaDati730();
        }

        private void AggiornaAssistenzaFiscale()
        {
            provider.AggiornaAssistenzaFiscale(AssistenzaFiscaleCorrente);
            // Reloads after saving so the year list and the selected row match what is stored.
            CaricaDati730();
        }

        private void NuovoAssistenzaFiscale()
        {
            // Asks for a four-digit number. Convert.ToInt16 turns it into the year used in every
            // check below.
            InputBox exp = new InputBox("Imposta l'anno", TipoTexbox.Number, 4);
            exp.ShowDialog();
            if (exp.DialogResult == false) return;
            if (DatiAssistenzaFiscale.FirstOrDefault(x => x.Anno == Convert.ToInt16(exp.Valore)) != null)
            {
                MessageBoxResult result = MessageBox.Show("Dati già presenti per l'anno indicato, vuoi vederli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (result == MessageBoxResult.No) return;
                Anno730Corrente = Convert.ToInt16(exp.Valore.ToString());
            }
            else
            {
                // The new year is added to the in-memory lists only; this method does not save it.
                ListaAnni730.Add(Convert.ToInt16(exp.Valore));
                DatiAssistenzaFiscale.Add(new Rapportilavoro730() { IdAzienda = (short)AziendaFiltro.Id, IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id, Anno = Convert.ToInt16(exp.Valore) });
                Anno730Corrente = Convert.ToInt16(exp.Valore);
            }
        }

        private void CancellaAssistenzaFiscale()
        {
            // Deletes the row currently selected. The reload afterwards picks a new selection from
            // what remains.
            provider.CancellaAssistenzaFiscale(AssistenzaFiscaleCorrente);
            CaricaDati730();
        }

        private void CaricaDati730()
        {
            // Selection rule: the row for Anno730Corrente if it exists, otherwise the earliest
            // stored year below it, otherwise a new blank row for AnnoCorrente. Example: stored
            // years Y-3 and Y-1 with Anno730Corrente Y selects Y-3.
            DatiAssistenzaFiscale = provider.GetAssistenzaFiscale(AziendaFiltro.Id, DipendenteCorrente.DatiAnagrafici.Id);
            ListaAnni730 = new ObservableCollection<int>((from x in DatiAssistenzaFiscale select x.Anno).Distinct());
            if (DatiAssistenzaFiscale.FirstOrDefault(x => x.Anno == Anno730Corrente) == null)
            {
                AssistenzaFiscaleCorrente = (from x in DatiAssistenzaFiscale where x.Anno < Anno730Corrente orderby x.Anno select x).FirstOrDefault();
                if (AssistenzaFiscaleCorrente == null)
                {
                    // The blank row's year is added to ListaAnni730, but the row itself is not
                    // added to DatiAssistenzaFiscale until it is saved.
                    ListaAnni730.Add(AnnoCorrente);
                    OnPropertyChanged(nameof(ListaAnni730));
                    AssistenzaFiscaleCorrente = new Rapportilavoro730();
                    AssistenzaFiscaleCorrente.IdAzienda = (short)AziendaFiltro.Id;
                    AssistenzaFiscaleCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
                    AssistenzaFiscaleCorrente.Anno = AnnoCorrente;
                }
                else
                {
                    // The selected year follows the row that was picked, so the year selector and
                    // the row agree.
                    Anno730Corrente = AssistenzaFiscaleCorrente.Anno;
                }
            }
            else AssistenzaFiscaleCorrente = DatiAssistenzaFiscale.FirstOrDefault(x => x.Anno == Anno730Corrente);
        }

        internal void RicalcoloSecondaRataAcconto()
        {
            WPFRicalcoloRata wpf = new WPFRicalcoloRata();
            wpf.ShowDialog();
            if (wpf.DialogResult == false) return;

            string messaggio = "Confermi il ricalcolo della seconda od unica rata di acconto IRPEF per l'anno " + AnnoCorrente.ToString();
            int? id = null;
            // "T" covers all employees with no id, "A" passes the current company id, and "D"
            // passes the id of the selected 730 row. Any other value keeps a null id and adds no
            // scope text to the question.
            switch (wpf.TipoSelezione)
            {
                case "T":
                    messaggio += " per tutti i dipendenti?";
                    break;
                case "A":
                    messaggio += " per l'azienda corrente?";
                    id = IdAziendaCorrente;
                    break;
                case "D":
                    messaggio += " per il dipendente corrente?";
                    id = AssistenzaFiscaleCorrente.Id;
                    break;
                default:
                    break;
            }

            // The default button is Yes, and only an explicit No cancels.
            if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            // The provider receives the scope code, the current year and the id. The reload then
            // shows the recalculated installments.
            provider.RicalcoloSecondaRataAcconto(wpf.TipoSelezione, AnnoCorrente, id);
            CaricaDati730();
        }
    }
}
