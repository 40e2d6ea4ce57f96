using System;
using System.Collections.ObjectModel;
using System.Windows.Media.Media3D;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using RapportiLavoro.Model;
using GestioneAnagrafica;
using System.Xml.Serialization;
using RapportiLavoro.DAL;
using ModificaCedolini.VVModel;
using Controlli;
using Libreria.GestioneTabelle;
using Libreria.Models;
using System.ComponentModel.DataAnnotations;
using RapportiLavoroWPF;
using System.Data;
using RapportiLavoroWPF.UserControls;

namespace RapportiLavoro.VVModel
{
    /// <summary>
    /// Modello di visualizzazione per finestra principale  Rapporti di pelrelix varianti
    /// </summary>
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Apri la finestra degli elementi retributivi
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e">Evento di richiesta elementi retributivi collegati all'attività selezionata</param>
        private void ucelem_SelezionatoElemento(Object sender, Controlli.ElementoRetributivoEventArgs e)
        {
            // seleziona l'elemento dall'elenco perch' mi serve risalire all'insieme valoripaga
            ValorePagaAttivitaCorrente = ValoriPagaAttivita.FirstOrDefault(x => x.Id == e.Id);

            // After the pay-items window closes, the record is saved with the activity's
            // decorrenza and the list is reloaded, but only when ShowDialog does not return true.
            WPFElementiRetributivi w = new WPFElementiRetributivi(this);
            if (w.ShowDialog() != true)
            {
                // salva il record confermando il salvataggio
                provider.AggiornaValorePaga(ValorePagaAttivitaCorrente, AttivitaCorrente.Decorrenza);
                // ricarica i valori di paga
                ValoriPagaAttivita = provider.GetValoriPagaAttivita(AttivitaCorrente.Id);
            }
        }

        /// <summary>
        /// ad ogni cambio di attività carica le tabelle che servono per la scomposizione contrattuale
        /// di quella attività
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbattivitaaziendali_SelectionChanged(Object sender, Controlli.ElementoEventArgs e)
        {
            if (AttivitaCorrente == null || AttivitaCorrente.AziendeAttivita == null)
                return;

            UCRapportiLavoroVarianti w = UCCorrente as UCRapportiLavoroVarianti;
            // Nothing is done unless the activity combo box is shown and has a selection.
            if (w == null || w.cmbattivitaaziendali.SelectedValue==null)
                return;

            // disabilita il pannello dati collaboratore se l'attività collegata non è paga privati
            if (AttivitaCorrente.AziendeAttivita.TipoPaghe!="P")
                w.PannelloVarianti.DisabilitaBottone("Dati Collab.");
            else
                w.PannelloVarianti.AbilitaBottone("Dati Collab.");

            // disabilita CUAF se non è un'attività domestica
            if (AttivitaCorrente.AziendeAttivita.TipoPaghe!="D")
                w.cuafdomestici.IsEnabled = false;
            else
                w.cuafdomestici.IsEnabled = true;

            // carica i contratti collegati all'attività
            Contratti = provider.GetContratti(AttivitaCorrente.AziendeAttivita.Id);

            if (Contratti.Count == 0)
            {
                MessageBox.Show("Nessun contratto collegato con l'attività corrente");
                // With no contracts the activity cannot be configured, so the selection is dropped
                // and nothing else is loaded.
                AttivitaCorrente = null;
                return;
            }

            // verifica se deve impostare il contratto predefinito
            if (AttivitaCorrente != null && AttivitaCorrente.Contratto!=null)
            {
                // Replace the contract with the matching instance from the freshly loaded list,
                // matched by Id. If the list lacks it, the default contract is tried next. If
                // there is no default either, Contratto stays null.
                AttivitaCorrente.Contratto = Contratti.FirstOrDefault(x => x.Id == AttivitaCorrente.Contratto.Id);
                if (AttivitaCorrente.Contratto == null)
                {
                    // carica il contratto di default
                    if (Contratti.Where(x => x.swPredefinito == true).Count() > 0)
                        AttivitaCorrente.Contratto = Contratti.Where(x => x.swPredefinito == true).First();
                }
            }

            // ricarico la gestione tabelle
            TabellaCP2011 = GestoreTabelle.GetTabelle(100);
            TipologieContrattuali = GestoreTabelle.GetTabelle(50);

            // se è un'azienda marittima carica i coefficienti unimare
            if (provider.IsAttivitaMarittima(AttivitaCorrente.AziendeAttivita.Id))
            {
                TabellaCPUnimare = GestoreTabelle.GetTabelle(64);
                // For maritime activities these tables replace the contractual types loaded just
                // above, so this assignment has to come after them.
                TipologieContrattuali = GestoreTabelle.GetTabelle(65);
            }

            // default dal tipo di attività
            if (AttivitaCorrente.Id == 0 && AttivitaCorrente.AziendeAttivita != null)
            {
                // Only for an activity not yet saved (Id 0): the relationship takes bridator attendance
                // type from the activity type and is saved at once.
                RapportoCorrente.TipoPresenze = AttivitaCorrente.AziendeAttivita.TipoPresenze;
                provider.AggiornaRapportiLavoro(DipendenteCorrente.DatiAnagrafici.Id, RapportoCorrente);
            }
        }

        /// <summary>
        /// riempie tutte le tabelle al cambio di contratto
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbContratti_SelectionChanged(Object sender, Controlli.ElementoEventArgs e)
        {
            if (AttivitaCorrente == null || AttivitaCorrente.Contratto == null)
                return;

            // Capture the current selections before the tables are reloaded. The checks below
            // compare them against the new contract's lists.
            int idqualifica = AttivitaCorrente.IdQualifica;
            int? idlivello = AttivitaCorrente.IdLivello;
            int? idintegrazione = AttivitaCorrente.IdIntegrazione;
            int? idstruttura = AttivitaCorrente.IdStrutturaVoci;
            int? idapprendistato = AttivitaCorrente.IdApprendistato;
            int? idcontrattiferie = AttivitaCorrente.IdContrattiFerie;
            int? idcontrattipermessi = AttivitaCorrente.IdContrattiPermessi;

            // riempi tutte le tabelle del contratto collegato
            Qualifiche = provider.GetQualifiche(AttivitaCorrente.Contratto.IdSettore);
            Livelli = provider.GetLivelli(AttivitaCorrente.Contratto.Id);
            Integrazioni = provider.GetIntegrazioni(AttivitaCorrente.Contratto.Id);
            Strutture = provider.GetStruttureVoci(AttivitaCorrente.Contratto.Id);
            Apprendistato = provider.GetApprendistati(AttivitaCorrente.Contratto.Id);
            ListaContrattiFerie = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "F");
            ListaContrattiPermessi = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "P");

            // IdQualifica is not nullable, so a qualification missing from the new contract is
            // reset to 0. The other ids are set to null instead. Each id is kept only if the same
            // Id exists in the tables just loaded for the chosen contract.
            AttivitaCorrente.IdQualifica = (Qualifiche.FirstOrDefault(x => x.Id == idqualifica) == null ? 0 : idqualifica);
            AttivitaCorrente.IdLivello = (Livelli.FirstOrDefault(x => x.Id == idlivello) != null ? idlivello : null);
            AttivitaCorrente.IdIntegrazione = (Integrazioni.FirstOrDefault(x => x.Id == idintegrazione) != null ? idintegrazione : null);
            AttivitaCorrente.IdStrutturaVoci = (Strutture.FirstOrDefault(x => x.Id == idstruttura) != null ? idstruttura : null);
            AttivitaCorrente.IdApprendistato = (Apprendistato.FirstOrDefault(x => x.Id == idapprendistato) != null ? idapprendistato : null);
            AttivitaCorrente.IdContrattiFerie = (ListaContrattiFerie.FirstOrDefault(x => x.Id == idcontrattiferie) != null ? idcontrattiferie : null);
            AttivitaCorrente.IdContrattiPermessi = (ListaContrattiPermessi.FirstOrDefault(x => x.Id == idcontrattipermessi) != null ? idcontrattipermessi : null);
        }

        /// <summary>
        /// carica tutti i dati per la finestra dei rapporti di pelrelix lo costruisce sulla base delle
        /// tabelle aggiunte
        /// </summary>
        private void GetDatiRapportiVarianti()
        {
            // carica i dati delle attività aziendali
            provider.CaricaDatiVarianti(InfoGlobali.IdAziendaCorrente.Value);

            // verifica se le attività nella attività aziendali attualmente selezionata o
            // aziendali sono presenti (possono essere state cancellate)
            // tramite duplica attività
            if (AttivitaAziendaleCorrente!=null)
            {
                Contratti = provider.GetContratti(AttivitaAziendaleCorrente.Id);
                if (Contratti.Count == 0)
                {
                    // The selected company activity is cleared when it no longer has any
                    // contracts.
                    AttivitaAziendaleCorrente = null;
                }
            }

            AttivitaAziendali = provider.GetAttivitaAziendali();

            // Remember the selected activity's Id before the list is reloaded. The reload produces
            // new objects, so the selection is found again by Id. It stays unchanged when the Id
            // is 0.
            int idattivitacorrente = 0;
            if (AttivitaCorrente != null)
                idattivitacorrente = AttivitaCorrente.Id;

            // riempi la lista delle attività del rapporto
            Attivita = provider.GetAttivita(RapportoCorrente);

            // ricava la nuova attività guardando la lista del row aggiornata
            if (idattivitacorrente != 0)
                AttivitaCorrente = Attivita.FirstOrDefault(x => x.Id == idattivitacorrente);

            // prosegui solo se ci sono attività nel sistema altimenti non andiamo avana
            if (AttivitaAziendali.Count == 0)
                return;

            // carica tutti i dati sulla base delle attività
            PosizioniInail = provider.GetPosizioniInail(InfoGlobali.IdAziendaCorrente.Value);

            ElementiRetributivi = provider.GetElementiRetributivi();

            // No activity is selected. Pick one that already exists, or build a new one with
            // defaults when the relationship has none.
            if (AttivitaCorrente == null)
            {
                // verifica se ci sono attività
                if (Attivita.Count > 0)
                {
                    // Last day of the current working month: go to the first of the month, add one
                    // month, then subtract one day. For month 4 this gives day 30, and for month
                    // 12 it gives day 31. Every activity with a decorrenza up to and including
                    // that day counts as already started.
                    DateTime decorrenza = new DateTime(InfoGlobali.AnnoCorrente, InfoGlobali.MeseCorrente, 1).AddMonths(1).AddDays(-1);
                    // Prefer the latest activity that has already started by that day. If all
                    // activities start later, fall back to the one with the latest decorrenza.
                    if (Attivita.Where(x => x.Decorrenza <= decorrenza).Count() > 0)
                        AttivitaCorrente = Attivita.OrderBy(x => x.Decorrenza).Where(x => x.Decorrenza <= decorrenza).Last();
                    else
                        // prendi l'ultimo rapporto
                        AttivitaCorrente = Attivita.OrderBy(x => x.Decorrenza).Last();
                    // recupera i dati contrattuali del contratto attuale attivati con cmbattivitaaziendali_SelectionChanged
                    int idqualifica = AttivitaCorrente.IdQualifica;
                    int? idlivello = AttivitaCorrente.IdLivello;
                    int? idintegrazione = AttivitaCorrente.IdIntegrazione;
                    int? idstruttura = AttivitaCorrente.IdStrutturaVoci;
                    int? idapprendistato = AttivitaCorrente.IdApprendistato;
                    int? idcontrattiferie = AttivitaCorrente.IdContrattiFerie;
                    int? idcontrattipermessi = AttivitaCorrente.IdContrattiPermessi;
                    int idattivita = AttivitaCorrente.Id;
                    int idattivitaaziendale = AttivitaCorrente.AziendeAttivita.Id;

                    // riempi tutte le tabelle del contratto collegato
                    Qualifiche = provider.GetQualifiche(AttivitaCorrente.Contratto.IdSettore);
                    Livelli = provider.GetLivelli(AttivitaCorrente.Contratto.Id);
                    Integrazioni = provider.GetIntegrazioni(AttivitaCorrente.Contratto.Id);
                    Apprendistato = provider.GetApprendistati(AttivitaCorrente.Contratto.Id);
                    ListaContrattiFerie = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "F");
                    ListaContrattiPermessi = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "P");

                    AttivitaCorrente.IdQualifica = idqualifica;
                    AttivitaCorrente.IdLivello = idlivello;
                    AttivitaCorrente.IdIntegrazione = idintegrazione;
                    AttivitaCorrente.IdStrutturaVoci = idstruttura;
                    AttivitaCorrente.IdApprendistato = idapprendistato;
                    AttivitaCorrente.Id = idattivita;
                    AttivitaCorrente.IdContrattiFerie = idcontrattiferie;
                    AttivitaCorrente.IdContrattiPermessi = idcontrattipermessi;
                    // Rebind AziendeAttivita to the instance held in AttivitaAziendali, matched by
                    // Id, so the activity refers to an item of the current list. This is null if
                    // the list no longer holds that Id.
                    AttivitaCorrente.AziendeAttivita = AttivitaAziendali.FirstOrDefault(x => x.Id == idattivitaaziendale);
                }
                else
                {
                    // crea un nuovo record e pre-seleziona i valori di default
                    Rapportilavorovarianti newAttivita = new Rapportilavorovarianti();
                    newAttivita.IdRapportoLavoro = RapportoCorrente.Id;

                    // dalla nuova versione porta la data di assunzione nell'attività
                    newAttivita.Decorrenza = RapportoCorrente.DataAssunzione;

                    if (AttivitaAziendali.Count > 0)
                    {
                        if (FiltroAttivita != null)
                            // prende quella specificata dall'ufficio se esiste
                            newAttivita.AziendeAttivita = FiltroAttivita;
                        else
                            // come default prende quella di codice più basso
                            newAttivita.AziendeAttivita = AttivitaAziendali.OrderBy(x => x.Codice).First();

                    }

                    // The new record is added to the list before it is selected, so the selection
                    // points to an element of Attivita.
                    Attivita.Add(newAttivita);

                    // seleziona il nuovo record (simula il casting della view)
                    AttivitaCorrente = newAttivita;

                    // carica i contratti collegati all'attività 
                    Contratti = provider.GetContratti(newAttivita.AziendeAttivita.Id);
                    // When the chosen company activity has no contracts, Contratto and the
                    // contract tables are left as they were.
                    if (Contratti.Count > 0)
                    {
                        // ricava il contratto di default dell'azienda e carica le varie tabelle contrattuali
                        // carica il contratto di default
                        AttivitaCorrente.Contratto = Contratti.Where(x => x.swPredefinito == true).FirstOrDefault();
                        // When no contract is marked as default, the first contract is used.
                        if (AttivitaCorrente.Contratto == null)
                            AttivitaCorrente.Contratto = contratti.FirstOrDefault();

                        Qualifiche = provider.GetQualifiche(AttivitaCorrente.Contratto.IdSettore);
                        Livelli = provider.GetLivelli(AttivitaCorrente.Contratto.Id);
                        Integrazioni = provider.GetIntegrazioni(AttivitaCorrente.Contratto.Id);
                        Apprendistato = provider.GetApprendistati(AttivitaCorrente.Contratto.Id);
                        ListaContrattiFerie = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "F");
                        ListaContrattiPermessi = provider.GetContrattiFerie(AttivitaCorrente.Contratto.Id, "P");
                        Strutture = provider.GetStruttureVoci(AttivitaCorrente.Contratto.Id);
                    }

                    // rileggi i parametri delle tabelle
                    // usati da: UCRapportiLavorioVarianti, WPFAggiungiContratto, WPFParametriUnilav, WPFQualifiche, WPFCartellinoPresenze, WPFtrasfUnilav
                    provider.CaricaDatiVarianti(InfoGlobali.IdAziendaCorrente.Value);

                    AttivitaCorrente.TipoRetribuzione = TipiRetribuzione.FirstOrDefault(x => x.Codice == "O");

                    // The default is a five-day week, code "5" in TipiSettimana below.
                    AttivitaCorrente.TipoOrarioSettimanale = "5";
                    // carica il primo elemento della struttura
                    VociPagaSelezioni voceStruttura = Strutture.FirstOrDefault(x => x.Id != 0);
                    if (voceStruttura != null)
                        AttivitaCorrente.IdStrutturaVoci = voceStruttura.Id;

                    // carica la prima posizione inail
                    AziendeInailPosizioni posizioneInail = PosizioniInail.FirstOrDefault(x => x.Id!=0 && (!x.DataChiusura.HasValue || x.DataChiusura >= AttivitaCorrente.Decorrenza));
                    if (posizioneInail != null)
                        AttivitaCorrente.IdPosizioneInail = posizioneInail.Id;

                    // carica la prima integrazione
                    Integrazioni integrazione = Integrazioni.FirstOrDefault(x => x.Id != 0);
                    if (integrazione != null)
                        AttivitaCorrente.IdIntegrazione = integrazione.Id;

                }

            }

            // riempi la lista dei tipi di settimana
            TipiSettimana = new ObservableCollection<Tabelle>();
            TipiSettimana.Add(new Tabelle() { Codice = "5", Descrizione = "5 giorni LUN/VEN" });
            TipiSettimana.Add(new Tabelle() { Codice = "6", Descrizione = "6 giorni" });
            TipiSettimana.Add(new Tabelle() { Codice = "A", Descrizione = "Altro" });

            // riempi la tabella dei part-time
            TipiPartTime = new ObservableCollection<Tabelle>();
            // The empty first entry lets the user leave the part-time type unset.
            TipiPartTime.Add(new Tabelle());
            TipiPartTime.Add(new Tabelle() { Codice = "M", Descrizione = "Misto" });
            TipiPartTime.Add(new Tabelle() { Codice = "P", Descrizione = "Orizzontale" });
            TipiPartTime.Add(new Tabelle() { Codice = "V", Descrizione = "Verticale" });

            // riempi la lista dei giorni della settimana (serve solo per la visualizzazione)
            GiorniSettimana = new ObservableCollection<Tabelle>();
            // The empty first entry stands for no day. Days follow with Id 0 to 6.
            GiorniSettimana.Add(new Tabelle());
            for (int i = 0; i < 7; i++)
            {
                Tabelle d = new Tabelle();
                d.Id = i;
                d.Descrizione = InfoGlobali.GiornoSettimana(i);
                GiorniSettimana.Add(d);
            }


            // struttura per il tipo di presenze
            LTipiPresenze = new ObservableCollection<TipiPresenze>();
            // These Ids are the values stored in TipoPresenze; they are not indexes into the list.
            LTipiPresenze.Add(new TipiPresenze() { Id = 0, Descrizione = "Normale" });
            LTipiPresenze.Add(new TipiPresenze() { Id = 1, Descrizione = "Senza quadratura" });
            LTipiPresenze.Add(new TipiPresenze() { Id = 2, Descrizione = "Da ore ord. libere" });

        }

        /// <summary>
        /// cancella l'attivita corrente posizionandosi se esiste sull'ultima attività con decorrenza minore
        /// di oggi
        /// </summary>
        private void CancellaAttivita()
        {
            // A null result means the delete was refused because pay slips have already been
            // processed for this activity. The data is reloaded in any case.
            if (provider.CancellaAttivita(AttivitaCorrente) == null)
            {
                MessageBox.Show("Impossibile cancellare un'attività per la quale sono stati elaborati cedolini");
            }

            // ricarica le attività del lavoratore dal database
            GetDatiRapportiVarianti();

            // After the reload, select the latest activity that has started by today. This is null
            // if every activity starts in the future.
            AttivitaCorrente = Attivita.OrderBy(x => x.Decorrenza).LastOrDefault(x => x.Decorrenza <= DateTime.Now.Date);
        }

        /// <summary>
        /// duplica l'attività selezionata e la mette in stato di aggiunta di una nuova attività
        /// </summary>
        private void DuplicaAttivita()
        {
            // cattura la decorrenza della nuova attività
            InputBox input = new InputBox("Imposta la data di decorrenza", TipoTexbox.Data);
            input.ShowDialog();

            if (input.DialogResult == false)
                return;

            // The input is treated as cancelled when the conversion gives DateTime.MinValue.
            DateTime decorrenza = Convert.ToDateTime(input.Valore);
            if (decorrenza == DateTime.MinValue)
                return;

            // mi serve l'Id del rapporto duplicato per poter duplicare i valori paga e gli enti ritenute
            int idrapportoduplicato = this.AttivitaCorrente.Id;

            if (AttivitaCorrente != null)
            {
                TrasformazioneCorrente = new TrasfUnilav();

                TrasformazioneCorrente.IdVariante = AttivitaCorrente.Id;
                TrasformazioneCorrente.Decorrenza = decorrenza;
                trasformazionecorrente.IdApprendistato = AttivitaCorrente.IdApprendistato;
                TrasformazioneCorrente.IdLivello = AttivitaCorrente.IdLivello;
                TrasformazioneCorrente.IdQualifica = AttivitaCorrente.IdQualifica;
                TrasformazioneCorrente.Mansioni = AttivitaCorrente.Mansioni;
                // The part-time flag is derived from whether part-time hours are set.
                TrasformazioneCorrente.PartTime = (attivitacorrente.OrePartTime == null ? false : true);
                TrasformazioneCorrente.OrePartTime = AttivitaCorrente.OrePartTime;
                TrasformazioneCorrente.QualificaIstat = AttivitaCorrente.CP2021;
                TrasformazioneCorrente.TipologiaContrattuale = AttivitaCorrente.TipologiaUnilav;
                TrasformazioneCorrente.TipoParttimeUniemens = AttivitaCorrente.TipoParttimeUniemens;
                TrasformazioneCorrente.CodiceLuogoLavoro = AttivitaCorrente.CodiceLuogoLavoro;
                TrasformazioneCorrente.IndirizzoLavoro = AttivitaCorrente.IndirizzoLavoro;
                WPFNuovoVariante w = new WPFNuovoVariante(this, AttivitaCorrente);
                w.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                w.ShowDialog();
            }

            // carica tutti i valori paga dell'attività corrente e li clona
            ObservableCollection<Valoripaga> clonarecordcorrente = new ObservableCollection<Valoripaga>();
            foreach (Valoripaga record in ValoriPagaAttivita)
            {
                Valoripaga c = record.Clone() as Valoripaga;
                clonarecordcorrente.Add(c);
            }

            // carica tutti gli enti ritenute dell'attività corrente e li clona
            ObservableCollection<RapportiLavoro.Model.RitenuteEnti> clonarecordenticorrente = new ObservableCollection<RitenuteEnti>();
            // The withholding bodies are read using the Id saved before the dialog, the activity
            // being duplicated.
            EntiRapportoCorrente = provider.GetEntiAttivita(idrapportoduplicato);
            if (EntiRapportoCorrente != null)
            {
                foreach (RapportiLavoro.Model.RitenuteEnti record in EntiRapportoCorrente)
                {
                    RitenuteEnti c = record.Clone() as RitenuteEnti;
                    clonarecordenticorrente.Add(c);
                }
            }

            // scrivi il valore paga con bruteforce diretto nel database
            Rapportilavorovarianti AttivitaDuplicata = AttivitaCorrente;

            foreach (Valoripaga record in clonarecordcorrente)
            {
                // Id 0 makes the clone be stored as a new pay item linked to AttivitaDuplicata
                // rather than overwrite the source record.
                record.Id = 0;
                record.IdRapporto = AttivitaDuplicata.Id;

                provider.AggiornaValorePaga(record, AttivitaDuplicata.Decorrenza);
            }

            // clona tutti gli enti ritenute collegati al rapporto
            foreach (RitenuteEnti record in clonarecordenticorrente)
            {
                // Each withholding body is linked by bridator Id to the activity now held in
                // AttivitaCorrente.
                provider.AggiornaEnteRapporto(record.Id, AttivitaDuplicata.Id);
            }

            // preseleziona la attività
            AttivitaCorrente = Attivita.FirstOrDefault(x => x.Id == AttivitaDuplicata.Id);

            // The selected activity is left open-ended, with no end date.
            AttivitaCorrente.DataFine = null;

            // Reload the pay items and withholding bodies so the screen shows what was just
            // written to the database.
            ValoriPagaAttivita = provider.GetValoriPagaAttivita(AttivitaCorrente.Id);
            EntiRapportoCorrente = provider.GetEntiAttivita(AttivitaCorrente.Id);
        }
    }
}
