/*
 * Part of the agreement view model that carries out user actions: editing the last calculation
 * row, exporting and importing a whole agreement as a zip of XML through a staging folder on the
 * shared server path, duplicating an agreement with all its dependent tables, and publishing pay
 * values, notes and files to the update web service. Most methods read or write data through the
 * shared provider field, then refresh view-model properties such as ListaContratti, ListaMinimi or
 * ContributiPrevedi, which the pages display. Page switches go through InfoPage with ListaUC. Some
 * modal dialogs receive this instance, and the caller reads properties such as
 * DataDecorrenzaCorrente or ElementoId after the dialog closes. Each web-service call creates its
 * own client from EndPoints, and several of them catch exceptions and show only the message.
 */
using Contratti.Model;
using Ini.Model;
using LibreriaWS;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Libreria;
using System.ComponentModel;
using Libreria.GestioneTabelle;
using System.Dynamic;
using static Libreria.GestioneTabelle.GestioneTabelle;
using Contratti.Controlli;
using System.ServiceModel;
using LibreriaWS.WSUpdateContratti;
using static LibreriaWS.WSAnagrafe;
using System.IO;
using Controlli;
using GestioneAnagrafica.Controlli;

namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Removes only the last calculation row, and an empty list does nothing. When that row's
        /// Valore is non-zero the user must confirm, and Cancel is the default button, so pressing
        /// Enter keeps the row.
        /// </summary>
        private void CancellaElementiCalcoli()
        {
            if (ListaElementiCalcolo.Count != 0) { 
            if (ListaElementiCalcolo.Last().Valore != 0 && MessageBox.Show("La riga contiente un valore! Confemi?", InfoGlobali.TitoloMessaggio,MessageBoxButton.OKCancel,MessageBoxImage.Question,MessageBoxResult.Cancel)==MessageBoxResult.Cancel) return ;
            ListaElementiCalcolo.Remove(ListaElementiCalcolo.Last());
            }
        }
        /// <summary>
        /// The page closes only when the provider reports that the save succeeded. On false the
        /// user stays on the page and the edited rows remain in ListaElementiCalcolo.
        /// </summary>
        private void AggiornaElementiCalcoli()
        {
            if (!provider.AggiornaElementiCalcoli(ListaElementiCalcolo)) return;
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Returns false for an empty list, since there is nothing to save. A count of one or more
        /// allows the save.
        /// </summary>
        private bool CanAggiornaElementiCalcoli()
        {
            if (ListaElementiCalcolo.Count() == 0) return false;
            return true;
        }
        /// <summary>
        /// The provider serializes the agreement to appoggio.xml in the ExportContratti folder
        /// under the server's shared folder. That file is zipped into appoggio.zip beside it, and
        /// the zip is then copied to the path the user picked.
        /// </summary>
        public void EsportaContratto()
        {
            string percorsocondiviso = $@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\ExportContratti";
            // The staging folder is created on first use so that both export and import can write
            // into it.
            if (!Directory.Exists(percorsocondiviso)) Directory.CreateDirectory(percorsocondiviso);

            var fileDialog = new SaveFileDialog();
            // The suggested name is the agreement's Descrizione plus .zip, and the user may change
            // it in the dialog.
            fileDialog.FileName = $"{ContrattoCorrente.Descrizione}.zip";
            if (fileDialog.ShowDialog() != true) return;
            if (fileDialog.FileName == null) return;
            string outputfile = fileDialog.FileName;
            string defaultfile = $@"{percorsocondiviso}\appoggio.xml";
            string defaultfilezip= $@"{percorsocondiviso}\appoggio.zip";
            // Files left by a previous run are deleted first, so the serializer and the zip helper
            // do not start from old copies of the same names.
            if (File.Exists(outputfile)) File.Delete(outputfile);
            if (File.Exists(defaultfile)) File.Delete(defaultfile);
            if (File.Exists(defaultfilezip)) File.Delete(defaultfilezip);
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            provider.SerializzaContratto(ContrattoCorrente.Id, defaultfile);
            Zip.CreaFileZip(defaultfilezip, defaultfile);
            // The comparison ignores case, as Windows paths do. If the user picked the staging zip
            // itself, even typed in upper case, no copy is made because the file is already in
            // place.
            if (defaultfilezip.ToLower()!=outputfile.ToLower()) File.Copy(defaultfilezip, outputfile, true);
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            MessageBox.Show("Esportazione Completata");
        }
        /// <summary>
        /// Reverses EsportaContratto. The chosen zip is unpacked into the same staging folder, the
        /// provider imports appoggio.xml from there, and ListaContratti is reloaded so the imported
        /// agreement appears.
        /// </summary>
        public void ImportaContratto()
        {
            string percorsocondiviso = $@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\ExportContratti";
            if (!Directory.Exists(percorsocondiviso)) Directory.CreateDirectory(percorsocondiviso);

            var fileDialog = new OpenFileDialog
            {
                Filter = "File zip |*.zip;"
            };
            // The dialog result is not checked. When the user cancels, FileName stays empty, so
            // the File.Exists test below ends the method.
            fileDialog.ShowDialog();
            if (fileDialog.FileName == null) return;
            string inputfile = fileDialog.FileName;
            if (!File.Exists(inputfile)) return;
            string defaultfile = $@"{percorsocondiviso}\appoggio.xml";
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            // The zip must contain appoggio.xml at bridator root. If extraction does not produce that
            // file at the expected path, the import stops quietly and the cursor is reset.
            Zip.UnZipFiles(inputfile, percorsocondiviso, string.Empty, false);
            if (!File.Exists(defaultfile))
            {
                Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
                return;
            }
            provider.ImportaContratto(defaultfile);
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            MessageBox.Show("Importazione Completata");
            ListaContratti = provider.GetContratti();
        }
        /// <summary>
        /// Loads the start dates of the current agreement, then shows WPFDecorrenze modally with
        /// this view model. The minimum pay rows and their columns are loaded and the minimums page
        /// is shown only when DataDecorrenzaCorrente holds a value afterwards. In that case the
        /// date becomes DecorrenzaMinimi and the province filter is cleared.
        /// </summary>
        internal void ChiediDecorrenze()
        {
            DateDecorrenze = provider.GetDateDecorrenze((int)ContrattoCorrente.Id);
            var DialogValoriPagaDecorrenze = new WPFDecorrenze(this);
            DialogValoriPagaDecorrenze.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            DialogValoriPagaDecorrenze.ShowDialog();
            if (DataDecorrenzaCorrente.HasValue)
            {
                ListaMinimi = provider.LeggiMinimi((int)ContrattoCorrente.Id);
                ListaColonneMinimi = provider.LeggiColonneMinimi((int)ContrattoCorrente.Id);
                InfoPage.VediPage<UCContrattiLivelliGestioneMinimi>(ListaUC, this);
                DecorrenzaMinimi = DataDecorrenzaCorrente.Value;
                ProvinciaMinimi = null;
            }
        }
        /// <summary>
        /// Asks for an integer pay-item code and opens the matching item from ListaVocipaga for
        /// editing. A value of zero or below is ignored without a message, and a positive code that
        /// is not in the list shows an error.
        /// </summary>
        internal void RicercaVocePerCodice()
        {
            InputBox dialog = new InputBox("Codice Voce", TipoTexbox.INTERI);
            dialog.ShowDialog();
            if (dialog.ValoreIntero>0)
            {
                Vocipaga v = ListaVocipaga.FirstOrDefault(x => x.Codice == dialog.ValoreIntero);
                if (v == null)
                {
                    MessageBox.Show("Codice voce non valido");
                    return;
                }
                ModificaVocipaga(v);
            }
        }
        /// <summary>
        /// Copies the current agreement and everything that hangs off it under a new code. Child
        /// rows are written with Id = 0 so they are saved as new records. The code then reads the
        /// Id back from each saved object to link bridator children, so the order of the sections
        /// matters.
        /// </summary>
        internal void DuplicaContratto()
        {
            if (MessageBox.Show("Confermi la duplicazione del contratto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.No) return;
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            // The new header gets every property copied from the current one, then Id 0 so that
            // Aggiorna inserts it, and a fresh code from the provider.
            Model.Contratti daduplicare = new Model.Contratti();
            GestioneDB.CopiaProprieta(ContrattoCorrente, daduplicare);
            daduplicare.Id = 0;
            daduplicare.Descrizione += " DUPLICATO";
            // The cut is applied after the suffix is added. For example, a 48-character name plus
            // " DUPLICATO" gives 58 characters, and only the first 50 are kept, so the suffix
            // itself may be shortened.
            if (daduplicare.Descrizione.Length > 50) daduplicare.Descrizione = daduplicare.Descrizione[..50];
            daduplicare.Codice = provider.getnuovocodice();
            // This save must come first, because every child below copies daduplicare.Id, which is
            // read after this call.
            provider.Aggiorna(daduplicare);
            ObservableCollection<Livelli> nuovilivelli = new ObservableCollection<Livelli>();
            ObservableCollection<LivelliElementi> nuovilivellielementi = new ObservableCollection<LivelliElementi>();
            ObservableCollection<Vocipaga> nuovevocipaga = new ObservableCollection<Vocipaga>();
            ObservableCollection<Vocipagacalcoli> nuovivocipagacalcoliD = new ObservableCollection<Vocipagacalcoli>();
            ObservableCollection<Vocipagacalcoli> nuovivocipagacalcoliM = new ObservableCollection<Vocipagacalcoli>();
            ObservableCollection<Apprendistato> nuoviapprendistato = new ObservableCollection<Apprendistato>();
            ObservableCollection<Vocipagaselezioni> nuovestrutture = new ObservableCollection<Vocipagaselezioni>();

            // These old rows keep their original Ids and codes. Later steps use them to turn an
            // old level or pay-item Id into a code, and that code into the new Id.
            ObservableCollection<Livelli> livelliprecedenti = provider.GetLivelli(ContrattoCorrente.Id);
            ObservableCollection<Vocipaga> vocipagaprecedenti = provider.GetVocipaga(ContrattoCorrente.Id);


            foreach (var element in livelliprecedenti)
            {
                nuovilivelli.Add(element.Clone() as Livelli);
                foreach (LivelliElementi el in provider.CaricaLivelliElementi(element.Id))
                {
                    nuovilivellielementi.Add(el.Clone() as LivelliElementi);

                }
            }
            foreach (var element in provider.GetVocipaga(ContrattoCorrente.Id))
            {
                nuovevocipaga.Add(element.Clone() as Vocipaga);
                foreach (Vocipagacalcoli vc in provider.CaricaCalcoliVocipaga(element.Id, "D"))
                {
                    nuovivocipagacalcoliD.Add(vc.Clone() as Vocipagacalcoli);

                }
                foreach (Vocipagacalcoli vc in provider.CaricaCalcoliVocipaga(element.Id, "M"))
                {
                    nuovivocipagacalcoliM.Add(vc.Clone() as Vocipagacalcoli);

                }
            }
            foreach (Apprendistato ap in provider.CaricaApprendistato(ContrattoCorrente.Id))
            {
                nuoviapprendistato.Add(ap.Clone() as Apprendistato);
            }

            // Each cloned level gets Id 0 and the new agreement Id. The Id that AggiornaLivelli
            // leaves on the object is what the code lookups below find in nuovilivelli.
            foreach (var element in nuovilivelli)
            {
                element.IdContratto = daduplicare.Id;
                element.Id = 0;
                provider.AggiornaLivelli(element);
            }
            foreach (var elemento in nuovilivellielementi)
            {
                //duplico il legame contratto-livello-elemento
                LivelliElementi clone = new LivelliElementi();
                clone.Id = 0;
                // An old level is matched to bridator copy through the shared Codice. This assumes
                // level codes are unique within one agreement.
                var codicevecchialivello = livelliprecedenti.FirstOrDefault(x => x.Id == elemento.IdLivello).Codice;
                // Every old level Id used here must be present in livelliprecedenti, and its code
                // must be present in nuovilivelli. Otherwise FirstOrDefault yields null and the
                // member access throws.
                var nuovoidlivello = nuovilivelli.FirstOrDefault(x => x.Codice == codicevecchialivello).Id;
                provider.AggiungiElementoLivello(nuovoidlivello, elemento.IdElemento, elemento.Progressivo);

                // Pay values are read with the old level Id and saved again with Id 0 under the
                // new level Id, so each element's amounts follow it to the copied level.
                ObservableCollection<ValoriPaga> valorielemento = provider.GetValoriPaga(elemento.IdLivello, elemento.IdElemento);
                foreach (var valpaga in valorielemento)
                {
                    valpaga.IdLivello = nuovoidlivello;
                    valpaga.Id = 0;
                    provider.AggiornaValoriPaga(valpaga);
                }
            }
            // A second set of clones is made, so the objects in vocipagaprecedenti keep their old
            // Ids for the Id-to-code lookups used by the selections below.
            ObservableCollection<Vocipaga> nuovovp = new ObservableCollection<Vocipaga>();
            foreach (Vocipaga v in vocipagaprecedenti)
            {
                nuovovp.Add(v.Clone() as Vocipaga);
            }
            foreach (var vocepaga in nuovovp)
            {
                // The old Id is kept before the reset because the D and M calculation rows are
                // loaded from the old pay item and passed to AggiornaVocipaga together with the
                // copy.
                int idvocepaga = vocepaga.Id;
                vocepaga.Id = 0;
                vocepaga.IdContratto = daduplicare.Id;
                ObservableCollection<Vocipagacalcoli> listadaduplicare = provider.CaricaCalcoliVocipaga(idvocepaga,"D");
                ObservableCollection<Vocipagacalcoli> listadaduplicareM = provider.CaricaCalcoliVocipaga(idvocepaga,"M");
                provider.AggiornaVocipaga(vocepaga, listadaduplicare, listadaduplicareM);

            }

            // Structures and selections need the new pay-item Ids, so they come after the pay
            // items are saved. Each selection points to bridator saved structure through s.Id.
            foreach (Vocipagaselezioni s in provider.CaricaStrutture(ContrattoCorrente.Id))
            {
                // The old structure Id is kept so its selections can be loaded, since the save
                // overwrites s.Id.
                int idstruttura = s.Id;
                s.Id = 0;
                s.IdContratto = daduplicare.Id;
                provider.AggiornaStrutture(s);
                ObservableCollection<Vocipagaselezioni> selezioni=provider.CaricaSelezioni(idstruttura);
                foreach(var sel in selezioni)
                {
                    sel.Id = 0;
                    sel.IdContratto = daduplicare.Id;
                    sel.IdSelezione = s.Id;
                    provider.AggiornaStrutture(sel);
                    // Voices flagged swStandard keep their IdVoce unchanged. The others are mapped
                    // from the old pay item to the copy with the same Codice, which again relies
                    // on codes being unique within one agreement.
                    foreach(var voce in sel.ListaVoci)
                    {
                        voce.Id = 0;
                        voce.IdSelezione = sel.Id;
                        if (!voce.swStandard.GetValueOrDefault())
                        {
                            short codicevoce = vocipagaprecedenti.FirstOrDefault(x => x.Id == voce.IdVoce).Codice;
                            voce.IdVoce = nuovovp.FirstOrDefault(x => x.Codice == codicevoce).Id;

                        }
                    }
                    // The selection is saved after the loop, so every voice already carries the
                    // new selection Id and the mapped pay-item Id.
                    provider.AggiornaSelezioni(sel);
                }
                    
            }
            foreach (Contrattiferie f in provider.CaricaFerieAggiuntive(ContrattoCorrente.Id))
            {
                f.Id = 0;
                f.IdContratto = daduplicare.Id;
                provider.AggiornaFerieAggiuntive(f);
            }
            // The provider copies the surcharges in a single call, from the old agreement Id to
            // the new one.
            provider.DuplicaMaggiorazioni(ContrattoCorrente.Id,daduplicare.Id);
            // The apprenticeship rows are loaded again here rather than taken from
            // nuoviapprendistato. Each saved row's new Id is then written into its periods.
            foreach (Apprendistato a in provider.CaricaApprendistato(ContrattoCorrente.Id))
            {
                int idapprendistato = a.Id;
                a.Id = 0;
                a.IdContratto = daduplicare.Id;
                provider.AggiornaApprendistato(a);
                foreach (ApprendistatoDecorrenze decorrenza in a.ListaDecorrenze)
                {
                    decorrenza.Id = 0;
                    decorrenza.IdApprendistato = a.Id;
                    
                    // The period's level is mapped by code, in the same way as for the level
                    // elements.
                    var codicevecchialivello = livelliprecedenti.FirstOrDefault(x => x.Id == decorrenza.IdLivello).Codice;
                    var nuovoidlivello = nuovilivelli.FirstOrDefault(x => x.Codice == codicevecchialivello).Id;
                    decorrenza.IdLivello = nuovoidlivello;

                    provider.AggiornaApprendistatoDecorrenze(decorrenza);
                    foreach (ApprendistatoAnzianita anzianita in decorrenza.ListaAnzianita)
                    {
                        // Seniority rows are linked only after the period has been saved, because
                        // that save is what gives decorrenza.Id bridator new value.
                        anzianita.IdApprendistatoDecorrenze = decorrenza.Id;
                        anzianita.Id = 0;
                        provider.AggiornaApprendistatoAnzianita(anzianita);
                    }

                }
            }
            foreach (Integrazioni i in provider.CaricaIntegrazioni(ContrattoCorrente.Id)){
                // The old Id is kept because the profiles are loaded by it after the save has
                // replaced i.Id.
                int idintegrazioni = i.Id;
                i.Id = 0;
                i.IdContratto= daduplicare.Id;
                provider.AggiornaIntegrazioni(i);
                foreach (Integrazioniprofili ip in provider.CaricaProfiliIntegrazioni(idintegrazioni))
                {
                    ip.Id = 0;
                    ip.IdIntegrazioni = i.Id;
                    provider.AggiornaProfiliIntegrazioni(ip);
                }
                
            }
            // After CaricaDatiImporti, only the amounts in ListaImporti with no IdLivello are
            // saved as new rows of the copy. Amounts tied to a level were already copied together
            // with the level elements.
            CaricaDatiImporti();
            foreach (ValoriPaga vp in ListaImporti.Where(x=>x.IdLivello==null))
            {
                vp.Id = 0;
                vp.IdContratto = daduplicare.Id;
                provider.AggiornaValoriPaga(vp);
            }

            MessageBox.Show("Duplicazione completata");
            // The cursor is reset only after the user closes the message.
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;

        }
        /// <summary>
        /// Saves the selected contribution and reloads the list so the grid shows the stored state.
        /// CancellaContributoPrevedi does the same after a delete.
        /// </summary>
        internal void AggiornaContributoPrevedi()
        {
            provider.AggiornaCtrPrevedi(ContributoPrevedi);
            GetContributiPrevedi();
        }
        internal void CancellaContributoPrevedi()
        {
            provider.CancellaCtrPrevedi(ContributoPrevedi);
            GetContributiPrevedi();
        }
        /// <summary>
        /// Reloads ContributiPrevedi for the current agreement. Both the save and the delete end
        /// here.
        /// </summary>
        internal void GetContributiPrevedi()
        {
            ContributiPrevedi = provider.GetCtrPrevedi(ContrattoCorrente.Id);
        }
        /// <summary>
        /// Asks the update service for the publications filtered by datafiltropubblicazioni and
        /// replaces Pubblicazioni with a new collection.
        /// </summary>
        internal void CaricaInfoAggiornamenti()
        {
            var wsclient = EndPoints.CreaIstanzaWSUpdateContratti();
            Pubblicazioni = new ObservableCollection<InfoAggiornamento>(wsclient.GetAggiornamenti(datafiltropubblicazioni));
        }
        internal void NuovaPubblicazione()
        {
            int numero = 103;
            var wsclient = EndPoints.CreaIstanzaWSUpdateContratti();
            DatiAggiornamento dati = new DatiAggiornamento();
            dati.Info = new InfoAggiornamento();
            dati.Info.DataPubblicazione = DateTime.Now;
            dati.Info.Descrizione = "Prova pubblicazione";
            dati.Info.IdContratto = 1;
            dati.Info.Tipo = "A";
            dati.Info.Link = "link";
            List<ValorePaga> valori = new List<ValorePaga>();
            valori.Add(new ValorePaga { Decorrenza = DateTime.Now, IdContratto = 1, IdElemento = 1, IdLivello = 1, Valore = numero });
            dati.Valori = valori.ToArray();
            try
            {
                wsclient.InsertAggiornamento(dati);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }

        }
        /// <summary>
        /// After a Yes, the web lists of agreements, levels and elements that the provider builds
        /// are sent in a single CreaTabelle call. Any error is only shown as a message.
        /// </summary>
        internal void EsportaTabelleOnline()
        {
            MessageBoxResult result = MessageBox.Show("Attenzione, continuando verranno cancellati tutti i contratti pubblicati. Confermi l'operazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (result == MessageBoxResult.No) return;
            using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                var listacontratti = provider.GetContrattiWeb().ToArray();
                var listalivelli = provider.GetLivelliWeb().ToArray();
                var listaelementi = provider.GetElementiWeb().ToArray();
                try
                {
                    wsclient.CreaTabelle(listacontratti, listalivelli, listaelementi);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
        }
        /// <summary>
        /// Removes one publication on the service by its id. A failure only shows the message.
        /// </summary>
        internal void CancellaEsportazione(int infoid)
        {
            using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                try
                {
                   wsclient.CancellaAggiornamento(infoid);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
        }
        /// <summary>
        /// Asks for a publication date, with now as the default. It then inserts a record of type
        /// "L" whose Link is the file name without its folder, and uploads the file bytes under
        /// that same name.
        /// </summary>
        internal void PubblicaFile(string nomefile, string descrizione)
        {

            DatiAggiornamento dati = new DatiAggiornamento();
            InputBox inputdate= new InputBox("Data Pubblicazione",TipoTexbox.DATE);
            inputdate.ValoreData = DateTime.Now;
            // ShowDialog returns a nullable bool and negating it keeps null as null, so this line
            // returns only when the dialog reports false.
            if (!inputdate.ShowDialog()==true) return;
            DateTime data=inputdate.ValoreData;
            dati.Info = new InfoAggiornamento();
            dati.Info.DataPubblicazione = data;
            dati.Info.Descrizione = descrizione;
            FileInfo fi = new FileInfo(nomefile);
            dati.Info.Link = fi.Name;
            dati.Info.Tipo = "L";
            using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                try
                {
                    // The record is inserted before the file is read and sent. If reading or
                    // uploading throws, the record stays inserted and only the message is shown.
                    wsclient.InsertAggiornamento(dati);
                    Byte[] listabyte = System.IO.File.ReadAllBytes(nomefile);
                    wsclient.PubblicaFile(listabyte, fi.Name);
                    
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                    return;
                   
                }
                // Reached only when both calls succeed, because the catch returns.
                MessageBox.Show("Aggiornamento pubblicato correttamente");

            }



        }
        /// <summary>
        /// Publishes the text in textinfoupdate together with the pay values of the selected start
        /// dates for ContrattoPubblicabile.
        /// </summary>
        internal void PubblicaAggiornamento()
        {
            DatiAggiornamento dati = new DatiAggiornamento();
            InputBox inputdate = new InputBox("Data Pubblicazione", TipoTexbox.DATE);
            inputdate.ValoreData = DateTime.Now;
            if (!inputdate.ShowDialog() == true) return;
            DateTime data = inputdate.ValoreData;
            dati.Info = new InfoAggiornamento();
            dati.Info.DataPubblicazione = data;
            dati.Info.Descrizione = textinfoupdate;
            dati.Info.Link = string.Empty;
            List<DateTime> datedapubblicare = null;
            // When DecorrenzePubblicabili exists, datedapubblicare is never null, even with
            // nothing selected. An empty selection therefore takes the "A" path with an empty
            // value array instead of the notes-only question.
            if (DecorrenzePubblicabili!=null) datedapubblicare = new List<DateTime>(DecorrenzePubblicabili.Where(x => x.Selezionata == true).Select(x => x.Decorrenza));
            // Without a date list, the publication can only be notes of type "N". This needs a
            // non-empty description and a Yes from the user.
            if (datedapubblicare==null)
            {
                if (string.IsNullOrEmpty(dati.Info.Descrizione))
                {
                    MessageBox.Show("Nessun dato da pubblicare");
                    return;
                }
                MessageBoxResult result = MessageBox.Show("Confermi la pubblicazione di sole note informative?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (result == MessageBoxResult.Yes)
                    dati.Info.Tipo = "N";
                else
                    return;
            }
            else//ci sono valori paga
                dati.Info.Tipo = "A";
            if (datedapubblicare!=null)
            {

                // The values for the chosen dates are fetched from the provider and sent in the
                // same DatiAggiornamento as the info record.
                List<ValorePaga> valori = provider.GetValoriPagaUpdate(ContrattoPubblicabile.Id, datedapubblicare);
                dati.Valori = valori.ToArray();
            }
            using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                try
                {
                    wsclient.InsertAggiornamento(dati);


                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                    return;
                    
                }
                MessageBox.Show("Aggiornamento pubblicato correttamente");

            }



        }
        /// <summary>
        /// Fills DecorrenzePubblicabili, which PubblicaAggiornamento and AggiornaInfoUpdate then
        /// read.
        /// </summary>
        internal void CaricaDecorrenzeDaPubblicare(int idcontratto)
        {
            DecorrenzePubblicabili= provider.GetDecorrenzePubblicabili(idcontratto);
        }
        internal void AggiornaInfoUpdate()
        {
            // Needs DecorrenzePubblicabili to be loaded first, or Where throws on null. Only rows
            // marked Selezionata are passed on, and the provider's text replaces TextInfoUpdate.
            var aggiornamentiselezionati = new ObservableCollection<DecorrenzadaPubblicare>(DecorrenzePubblicabili.Where(x => x.Selezionata == true));
            TextInfoUpdate = provider.GetTextInfoUpdate(aggiornamentiselezionati, ContrattoPubblicabile.Id);
        }
        /// <summary>
        /// Republishes every agreement in ListaContratti with no selection and no confirmation. All
        /// updates and pay values on the service are deleted first, then each agreement's values
        /// for all its publishable start dates are sent.
        /// </summary>
        internal void PubblicaTutti()
        {
            using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                // This first client has no catch, so a service error here ends the method before
                // any values are sent.
                wsclient.CancellaAggiornamenti();
                wsclient.CancellaValoriPaga();

            }
            foreach(var contratto in ListaContratti)
            {
                var decorrenze = provider.GetDecorrenzePubblicabili(contratto.Id);
                // Every start date is taken here, not only the selected ones as in
                // PubblicaAggiornamento.
                List<DateTime> datedapubblicare = new List<DateTime>(decorrenze.Select(x=>x.Decorrenza));
                List<ValorePaga> valori=provider.GetValoriPagaUpdate(contratto.Id, datedapubblicare);
                // Each agreement is sent over bridator own client. A failure is reported, and the loop
                // moves on to the remaining agreements.
                using (var wsclient = EndPoints.CreaIstanzaWSUpdateContratti())
                {
                    try
                    {
                        wsclient.InsertValoriPaga(valori.ToArray());


                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                        continue;

                    }
                }
            }
        }
        /// <summary>
        /// Loads the current agreement's amounts and minimums, then builds one column for each
        /// filtered element with a non-zero Id, copying its province and company flags, before
        /// opening the elements dialog.
        /// </summary>
        internal void ElementoImporti()//gestione altri importi
        {
            swGestioneAltriImporti = true;
            ListaImporti = provider.CaricaImporti((int)ContrattoCorrente.Id);
            ListaMinimi = provider.LeggiMinimi((int)ContrattoCorrente.Id);
            ListaColonneMinimi = new ObservableCollection<ColonneMinimi>();
            //assegno colonne per grid altri importi che altrimenti non ce le avrei
            foreach (var element in ListaElementiFiltro.Where(x=>x.Id!=0))
            {
                ColonneMinimi cm = new ColonneMinimi();
                cm.IdElemento = element.Id;
                cm.CodiceElemento = element.Codice;
                cm.swProvincia = element.swProvinciale;
                cm.swAzienda = element.swAziendale.GetValueOrDefault();

                ListaColonneMinimi.Add(cm);
            }
            // The dialog starts on the first column. First throws when no element with a non-zero
            // Id exists, so at least one such element is required.
            ElementoId =  ListaColonneMinimi.First().IdElemento;
            WPFElementiMinimi wPFElementiMinimi = new WPFElementiMinimi(this);

            wPFElementiMinimi.ShowDialog();
            
            // If ElementoId is zero after the dialog, the method ends without changing page.
            if (ElementoId == 0) return;
            ElementoRetributivoCorrente = ListaElementiFiltro.FirstOrDefault(z => z.Id == ElementoId);
            // Elements whose TipoCalcolo is "C" stop here and get no element page.
            if (ElementoRetributivoCorrente.TipoCalcolo=="C") return;
            InfoPage.VediPage<UCContrattiLivelliGestioneElemento>(ListaUC, this);
            // The element start date is the first day of DecorrenzaMinimi's month; for example,
            // day 17 of a month becomes day 1 of the same month and year.
            DecorrenzaElemento = new DateTime(DecorrenzaMinimi.Year, DecorrenzaMinimi.Month, 1);
            // The province from the minimums page is carried over only for columns flagged as
            // provincial. For other columns ProvinciaElemento is cleared.
            if (ListaColonneMinimi.First(x => x.IdElemento == ElementoId).swProvincia == false)
                ProvinciaElemento = null;
            else
                ProvinciaElemento = ProvinciaMinimi;

        }
        internal void LeggiRigheProspetto()
        {
            // Nothing is loaded when there is no current pay item or its accounting section is
            // empty, and ListaRigheProspetto keeps its previous contents.
            if (VocepagaCorrente==null || string.IsNullOrEmpty(VocepagaCorrente.ProspettoContabileSezione)) return;
            ListaRigheProspetto = provider.LeggiRigheProspetto(VocepagaCorrente.ProspettoContabileSezione);
            // A blank row with Id 0 and a null Codice is placed first, so the list offers an empty
            // choice.
            ListaRigheProspetto.Insert(0, new Libreria.GestioneTabelle.Tabelle { Codice = null, Id = 0, Descrizione = string.Empty });
        }

    }

}
