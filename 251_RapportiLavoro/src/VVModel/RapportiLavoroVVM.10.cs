/*
 * Keeps the employment-relationship screen's view model in step with the database for the current
 * employee's relationship: its activity variants, pay elements, withholding bodies, previous
 * relationships, accrual records and INPS arrears. Each action follows the same cycle: build or
 * change the selected object, save it through `provider`, reload the list from `provider`, then
 * clear or reselect the current item. Detail panels for a variant are placed in `stkucvarianti`,
 * and only when the current view is `UCRapportiLavoroVarianti`. Whole-view sections swap
 * `UCCorrente` instead, and they do nothing when that view type is already shown. The current
 * selections (`AttivitaCorrente`, `RapportoCorrente`, `DipendenteCorrente`) must be set before
 * most methods run, because the methods read their Ids without checking them.
 */
using Controlli;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.Windows.Threading;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;
using System.Xml.Serialization;
using GestioneAnagrafica;
using System.Windows.Input;
using System.Data;
using Microsoft.Win32;
using static LibreriaPaghe.LibreriaPaghe;
using CalcoloCedolini;
using System.Windows.Media.Media3D;
using RapportiLavoro;
using static System.Collections.Specialized.BitVector32;
using ED = LibreriaFormulario.EstraiDati;


namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Adds a variant to the current relationship. If a current activity exists and the user
        /// answers Yes, a transformation is built from it and the edited copy is saved as a new
        /// row. Otherwise, including when the user answers No, a fresh variant with default values
        /// is only added to the list and is not saved here.
        /// </summary>
        private void NuovoAttivita()
        {
            // Stays None when there is no current activity, so the transformation branch cannot be
            // taken.
            MessageBoxResult myrisp = MessageBoxResult.None;

            if (AttivitaCorrente != null)
                myrisp = MessageBox.Show("Creazione file Unilav?",
                                  Libreria.InfoGlobali.TitoloMessaggio,
                                  MessageBoxButton.YesNo);
            
            Controlli.InputBox inbox = new Controlli.InputBox("Imposta la data di decorrenza", DateTime.Now,
                Controlli.TipoTexbox.Data);
            inbox.ShowDialog();
            // Cancelling the date dialog, or getting back DateTime.MinValue, stops before anything
            // is created.
            if (inbox.DialogResult == false) return;
            DateTime datafine = Convert.ToDateTime(inbox.Valore);
            if (datafine == DateTime.MinValue) return;

            //MODIFICA TRASFORMAZIONE ESISTENTE ///////////////////////////////////////////////// 
            if (AttivitaCorrente != null && myrisp == MessageBoxResult.Yes)
            {
                TrasformazioneCorrente = new Model.TrasfUnilav();
                TrasformazioneCorrente.IdVariante = AttivitaCorrente.Id;
                TrasformazioneCorrente.Decorrenza = datafine;
                TrasformazioneCorrente.IdApprendistato = AttivitaCorrente.IdApprendistato;
                TrasformazioneCorrente.IdLivello = AttivitaCorrente.IdLivello;
                TrasformazioneCorrente.IdQualifica = AttivitaCorrente.IdQualifica;
                TrasformazioneCorrente.Mansioni = AttivitaCorrente.Mansioni;
                // Part-time is inferred only from the presence of part-time hours. A null value
                // gives false, and any value (even 0) gives true.
                TrasformazioneCorrente.PartTime = AttivitaCorrente.OrePartTime != null;
                TrasformazioneCorrente.OrePartTime = AttivitaCorrente.OrePartTime;
                TrasformazioneCorrente.QualificaIstat = AttivitaCorrente.CP2021;
                TrasformazioneCorrente.TipologiaContrattuale = AttivitaCorrente.TipologiaUnilav;
                // The dialog edits TrasformazioneCorrente through this view model.
                WPFNuovoVariante wp = new WPFNuovoVariante(this,AttivitaCorrente);
                wp.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                wp.ShowDialog();
                // When TrasformazioneCorrente is null after the dialog closes, the current
                // activity is left untouched and nothing is saved.
                if (TrasformazioneCorrente != null)
                {
                    // Setting Id to 0 makes AggiornaAttivita treat the activity as new, so it is
                    // saved as an extra row and the withholding-body prompt is shown.
                    AttivitaCorrente.Id = 0;
                    AttivitaCorrente.Decorrenza = TrasformazioneCorrente.Decorrenza;
                    AttivitaCorrente.IdApprendistato = TrasformazioneCorrente.IdApprendistato;
                    AttivitaCorrente.IdLivello = TrasformazioneCorrente.IdLivello;
                    AttivitaCorrente.IdQualifica = TrasformazioneCorrente.IdQualifica;
                    AttivitaCorrente.Mansioni = TrasformazioneCorrente.Mansioni;
                    AttivitaCorrente.OrePartTime = TrasformazioneCorrente.OrePartTime;
                    // The Istat qualification copied from CP2021 comes back into QualificaUnilav,
                    // not into CP2021.
                    AttivitaCorrente.QualificaUnilav = TrasformazioneCorrente.QualificaIstat;
                    AttivitaCorrente.TipologiaUnilav = TrasformazioneCorrente.TipologiaContrattuale;                    
                    AggiornaAttivita();                    
                    // The same object is added to Attivita again after being saved under bridator new
                    // Id.
                    Attivita.Add(AttivitaCorrente);

                }
            }
            // NUOVA VARIANTE ///////////////////////////////////////////////////////////
            else
            {
                // The new variant starts from the first company activity and takes that activity's
                // default contract, or the first contract when none is flagged as default.
                AttivitaCorrente = new Model.Rapportilavorovarianti(RapportoCorrente.Id);
                AttivitaCorrente.Decorrenza = datafine;
                AttivitaCorrente.AziendeAttivita = AttivitaAziendali.First();
                Contratti = provider.GetContratti(AttivitaCorrente.AziendeAttivita.Id);
                Contratto c = Contratti.FirstOrDefault(x => x.swPredefinito == true);
                if (c == null){AttivitaCorrente.Contratto = Contratti.First();}
                else {AttivitaCorrente.Contratto = c;}
                AttivitaCorrente.TipoRetribuzione = TipiRetribuzione.FirstOrDefault(x => x.Codice == "O");
                AttivitaCorrente.TipoOrarioSettimanale = "5";
                AttivitaCorrente.TipologiaUnilav = "A.01.01";
                // An INAIL position is set only when one exists; the one with the lowest Id is
                // used.
                if(PosizioniInail.Count > 0)
                    AttivitaCorrente.IdPosizioneInail = PosizioniInail.OrderBy(x => x.Id).First().Id;                
                AttivitaCorrente.IdQualifica = 0;
                Attivita.Add(AttivitaCorrente);
            }            
            // Set on both paths, including when the transformation dialog leaves
            // TrasformazioneCorrente null.
            swNonEsisteCedolino = true;
        }
        /// <summary>
        /// Saves the relationship and then the current activity. For a newly inserted activity it
        /// may also add the company's withholding body, and it may synchronise the relationship's
        /// other activities.
        /// </summary>
        private void AggiornaAttivita()
        {
            // With weekly schedule "A", the sum of the daily hours must be non-zero. For example,
            // all seven days at 0 blocks the save, while 8 hours Monday to Friday (total 40) lets
            // it through.
            if(AttivitaCorrente.TipoOrarioSettimanale == "A" && totalegiornilavorati() == 0)
            {
                MessageBox.Show("Impossibile effettuare l'aggiornamento. Definire l'orario settimanale del dipendente"); return;
            }
            provider.AggiornaRapportiLavoro(DipendenteCorrente.DatiAnagrafici.Id, RapportoCorrente);                       
            // Checked before the save, so "new" means the Id was 0 when the method was entered.
            bool swnew = AttivitaCorrente.Id == 0;
            provider.AggiornaAttivita(AttivitaCorrente);
            if(swnew && AttivitaCorrente.AziendeAttivita.IdRitenuteEnti != null)
            {
                // The body linked to the company activity is looked up in the full list of
                // withholding bodies.
                RitenuteEnti ent = provider.GetRitenuteEnti().FirstOrDefault(x => x.Id == AttivitaCorrente.AziendeAttivita.IdRitenuteEnti);
                if(MessageBox.Show("Inserisco l'ente "+ent.Descrizione+"?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question,MessageBoxResult.Yes) == MessageBoxResult.Yes) provider.AggiornaEnteRapporto(ent.Id, AttivitaCorrente.Id);
            }
            // The sync question is asked only when at least one activity in the list belongs to a
            // different company activity from the current one.
            if (Attivita.Where(x => x.AziendeAttivita.Id != AttivitaCorrente.AziendeAttivita.Id).Count() != 0)
            {
                if (MessageBox.Show("Sincronizzo le attività del rapporto di lavoro?",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // The Id is kept because the list is reloaded with new objects, and the
                    // current activity must be picked again by Id. First requires that Id to be in
                    // the reloaded list.
                    int idattivita = AttivitaCorrente.Id;
                    provider.SincronizzaAttivita(AttivitaCorrente, AttivitaAziendali);
                    Attivita = provider.GetAttivita(RapportoCorrente);
                    AttivitaCorrente = Attivita.First(x => x.Id == idattivita);
                }
            }
        }
        /// <summary>
        /// Adds up the seven daily hour fields of the current activity. For example, 8 hours Monday
        /// to Friday and 4 on Saturday gives 44. Despite the name, the result is hours, not days.
        /// </summary>
        private decimal totalegiornilavorati()
        {
            return (AttivitaCorrente.OreDomenica).ToDecimal() +
                (AttivitaCorrente.OreLunedi).ToDecimal() +
                (AttivitaCorrente.OreMartedi).ToDecimal() +
                (AttivitaCorrente.OreMercoledi).ToDecimal() +
                (AttivitaCorrente.OreGiovedi).ToDecimal() +
                (AttivitaCorrente.OreVenerdi).ToDecimal() +
                (AttivitaCorrente.OreSabato).ToDecimal();

        }
        /// <summary>
        /// Shows the pay-elements panel and subscribes to its selection event. A new panel and a
        /// new subscription are created on each call.
        /// </summary>
        private void GestioneElementiRetributivi()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            UCElementiRetributivi ucelem = new UCElementiRetributivi();
            uc.stkucvarianti.Children.Clear();
            uc.stkucvarianti.Children.Add(ucelem);
            ucelem.SelezionatoElemento += ucelem_SelezionatoElemento;
        }
        private void CancellaElemento()
        {
            // The list is always reloaded from the provider after the delete, whatever the
            // outcome.
            provider.CancellaValorePaga(ValorePagaAttivitaCorrente);
            ValoriPagaAttivita = provider.GetValoriPagaAttivita(AttivitaCorrente.Id);
        }
        private void AggiungiElemento()
        {
            // The new pay value is tied to the current activity through its Id before the dialog
            // fills it in.
            ValorePagaAttivitaCorrente = new Model.Valoripaga();
            ValorePagaAttivitaCorrente.IdRapporto = AttivitaCorrente.Id;
            WPFElementiRetributivi w = new WPFElementiRetributivi(this);
            w.ShowDialog();
            // A null Elemento after the dialog closes is treated as a cancellation, and nothing is
            // saved.
            if (ValorePagaAttivitaCorrente.Elemento == null) return;
            // The pay value is saved with the activity's decorrenza as bridator reference date.
            provider.AggiornaValorePaga(ValorePagaAttivitaCorrente,AttivitaCorrente.Decorrenza);
            ValoriPagaAttivita = provider.GetValoriPagaAttivita(AttivitaCorrente.Id);
        }
        private void GestioneRitenuteEnti()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            UCRapportoPelreLixnti ucrit = new UCRapportoPelreLixnti(); 
            if(ucrit !=null)
            {
                // Both lists are loaded before the panel is shown, so it binds to current data.
                ListaRitenuteEnti = provider.GetRitenuteEnti();
                EntiRapportoCorrente = provider.GetEntiAttivita(AttivitaCorrente.Id);
                uc.stkucvarianti.Children.Clear();
                uc.stkucvarianti.Children.Add(ucrit);
            }
        }
        /// <summary>
        /// Swaps the whole view for the annual-data view. The year list's selection drives
        /// getdatoannualecorrente from then on.
        /// </summary>
        private void GestioneRapportiDatiAnnuali()
        {
            if (UCCorrente.GetType() == typeof(UCDatiAnnuali)) return;
            UCDatiAnnuali ucdati = new UCDatiAnnuali();
            UCCorrente = ucdati;
            ucdati.lstanni.SelectionChanged += lstanni_SelectionChanged;
            ucdati.model = this;
            caricadatiannuali();
            getdatoannualecorrente();
        }
        private void CancellaEnte()
        {
            // The list is reloaded only when the provider reports success, but the selection is
            // cleared either way.
            if (provider.CancellaEnte(RitenuteEntiCorrente.Id, AttivitaCorrente.Id)) EntiRapportoCorrente = provider.GetEntiAttivita(AttivitaCorrente.Id);
            RitenuteEntiCorrente = null;
        }
        private void AggiungiEnte()
        {
            // Same rule as CancellaEnte: the list is reloaded only on success, and the selection
            // is cleared either way.
            if (provider.AggiornaEnteRapporto(EnteDaAggiungere.Id, AttivitaCorrente.Id)) EntiRapportoCorrente = provider.GetEntiAttivita(AttivitaCorrente.Id);
            RitenuteEntiCorrente = null;
        }
        private void GestioneOrarioSettimanale()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            uc.stkucvarianti.Children.Clear();
            UCDistribuzioneOraria ucor = new UCDistribuzioneOraria();
            uc.stkucvarianti.Children.Add(ucor);
        }
        private void GestioneAltriDatiVarianti()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            uc.stkucvarianti.Children.Clear();
            UCAltriDatiVarianti ucaltri = new UCAltriDatiVarianti();
            ucaltri.OnSelezionaCPevent += Ucaltrivarianti_OnSelezionaCPevent;
            uc.stkucvarianti.Children.Add(ucaltri);
        }
        /// <summary>
        /// Maps the activity's CP2011 code to CP2021 codes. With no candidate nothing changes. With
        /// exactly one it is assigned directly. With several, the user chooses in a dialog that
        /// works on this view model.
        /// </summary>
        private void Ucaltrivarianti_OnSelezionaCPevent()
        {
            if (string.IsNullOrEmpty(AttivitaCorrente.CP2011)) return;
            SelezioneCP2011 = provider.CaricaSelezioneCP2021(AttivitaCorrente.CP2011);
            if (SelezioneCP2011.Count == 0) return;
            if (SelezioneCP2011.Count() == 1) AttivitaCorrente.CP2021 = SelezioneCP2011.First().Codice;
            else
            {
                WpfSelezioneCP2011 w = new WpfSelezioneCP2011(this);
                w.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                w.ShowDialog();
            }
        }
        private void GestioneDatiMarittimi()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            uc.stkucvarianti.Children.Clear();
            UCDatiUnimare ucuni = new UCDatiUnimare();
            uc.stkucvarianti.Children.Add(ucuni);
        }
        private void GestioneApprendistato()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            uc.stkucvarianti.Children.Clear();
            UCDatiApprendistato ucun = new UCDatiApprendistato();
            uc.stkucvarianti.Children.Add(ucun);
            // The list is rebuilt on each call, and stays empty when the contract or its Unilav
            // code is missing.
            ListaLivelliContrattoUnilav = new ObservableCollection<Tabelle>();
            if(AttivitaCorrente.Contratto != null && !string.IsNullOrEmpty(AttivitaCorrente.Contratto.CodiceUnilav))
            {
                // Table 149 rows are keyed as "<contract code>|<level>". For example, with code
                // "K1" the row "K1|B2" is listed as level "B2".
                string codcont = AttivitaCorrente.Contratto.CodiceUnilav + "|";
                foreach (Tabelle tt in GestoreTabelle.GetTabelle(149).Where(x => x.Codice.StartsWith(codcont)))
                {
                    ListaLivelliContrattoUnilav.Add(new Tabelle() { Codice = tt.Codice.Replace(codcont, ""), Descrizione = tt.Descrizione });
                }
            }
        }
        private void GestioneDatiCoCoCo()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            uc.stkucvarianti.Children.Clear();
            UCRapportiLavoroCoCoCo uccococo = new UCRapportiLavoroCoCoCo();
            uc.stkucvarianti.Children.Add(uccococo);
        }
        private void GestioneRapportiPrecedenti()
        {
            if (UCCorrente.GetType() == typeof(UCRapportiPrecedenti)) return;
            UCRapportiPrecedenti ucrp = new UCRapportiPrecedenti();
            UCCorrente = ucrp;
            ucrp.model = this;
            // Opens the view on the current year; GetRapportiPrecedenti then reads
            // AnnoRapportiPrecedenti.
            AnnoRapportiPrecedenti = AnnoCorrente;
        }
        /// <summary>
        /// Loads the previous relationships for the selected year and selects the last one. The
        /// swRapportiPrecedenti flag is true only when the list is not empty.
        /// </summary>
        internal void GetRapportiPrecedenti()
        {
            RapportiPrecedenti = provider.GetRapportiPrecedenti(DipendenteCorrente.DatiAnagrafici.Id, (short)Libreria.InfoGlobali.IdAziendaCorrente, AnnoRapportiPrecedenti);
            RapportoPrecedenteCorrente = null;
            swRapportiPrecedenti = false;
            if (RapportiPrecedenti.Count == 0) return;
            RapportoPrecedenteCorrente = RapportiPrecedenti.Last();
            swRapportiPrecedenti = true;
        }
        private void NuovoPrecedenti()
        {
            // The record is only added to the list here, and it is written to the database by
            // AggiornaPrecedenti.
            RapportoPrecedenteCorrente = new Rapportilavoroprecedenti();
            RapportoPrecedenteCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
            RapportoPrecedenteCorrente.IdAzienda = (short)Libreria.InfoGlobali.IdAziendaCorrente;
            RapportiPrecedenti.Add(RapportoPrecedenteCorrente);
            swRapportiPrecedenti = true;
        }
        private void ImportaPrecedenti()
        {
            // Imports previous relationships for this employee from another company chosen by the
            // user. Choosing the current company, or cancelling, does nothing.
            GestioneAnagrafica.WPFRicercaAzienda w = new GestioneAnagrafica.WPFRicercaAzienda();
            Aziende a = w.ShowDialog();
            if (a == null || a.Id == IdAziendaCorrente) return;
            // Both flags are reset so that only what the options dialog sets decides whether
            // annual data is imported.
            StoricoTfr = false;
            MantieniAnzianita = false;
            WPFRapportiPrecedenti wp = new WPFRapportiPrecedenti(this);
            bool? risp = wp.ShowDialog(); if (!risp.Value) return;
            provider.GetRapportiAltraDitta((short?)IdAziendaCorrente, a.Id, AnnoRapportiPrecedenti, DipendenteCorrente.DatiAnagrafici.Id);
            // Annual data is imported only when the user asked for the severance-pay history or
            // for seniority to be kept.
            if(MantieniAnzianita || StoricoTfr)
            {
                provider.ImportaDatiAnnuali((short?)IdAziendaCorrente, a.Id, AnnoRapportiPrecedenti, DipendenteCorrente.DatiAnagrafici.Id,RapportoCorrente.Id, StoricoTfr, MantieniAnzianita);            
            }
            // Reloads the list for AnnoRapportiPrecedenti so the imported rows appear.
            GetRapportiPrecedenti();
            MessageBox.Show("Importazione completata");
        }
        private void AggiornaPrecedenti()
        {
            provider.AggiornaRapportoPrecedente(RapportoPrecedenteCorrente);
            // The list loaded here uses AnnoCorrente. The later call to GetRapportiPrecedenti
            // replaces it with the list for AnnoRapportiPrecedenti.
            RapportiPrecedenti = getrapportiprecedenti();
            RapportoPrecedenteCorrente = null;
            GetRapportiPrecedenti();
        }
        private void CancellaPrecedenti()
        {
            provider.CancellaRapportoPrecedente(RapportoPrecedenteCorrente);
            GetRapportiPrecedenti();
        }
        
        /// <summary>
        /// Unlike GetRapportiPrecedenti, this reads the current year and takes the company Id
        /// through .Value.
        /// </summary>
        private ObservableCollection<Rapportilavoroprecedenti> getrapportiprecedenti()
        {
            return provider.GetRapportiPrecedenti(DipendenteCorrente.DatiAnagrafici.Id, Libreria.InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente);
        }
        private void GestioneDatiAgricoli()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            UCDatiAgricoli dt = new UCDatiAgricoli();
            uc.stkucvarianti.Children.Clear();
            uc.stkucvarianti.Children.Add(dt);
        }
        private void GestioneDatiEdili()
        {
            UCRapportiLavoroVarianti uc = UCCorrente as UCRapportiLavoroVarianti;
            if (uc == null) return;
            UCDatiEdili dt = new UCDatiEdili();
            uc.stkucvarianti.Children.Clear();
            uc.stkucvarianti.Children.Add(dt);
        }

        /// <summary>
        /// Opens the accruals view, loading the relationship's accruals and the pay items, with the
        /// "new" action turned off.
        /// </summary>
        private void GestioneRatei()
        {
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroRatei)) return;
            UCRapportoLavoroRatei ucratei = new UCRapportoLavoroRatei();
            UCCorrente = ucratei;
            ucratei.model = this;
            Ratei = provider.GetRatei(RapportoCorrente.Id);
            AbilitaNuovo = false;
            VociPaga = provider.GetVociPaga();
        }
        private void NuovoRateo()
        {
            // AbilitaNuovo is true while an unsaved accrual is in the list. Saving or deleting
            // sets it back to false.
            AbilitaNuovo = true;
            RateoCorrente = new Rapportilavororatei();
            RateoCorrente.IdRapportoLavoro = RapportoCorrente.Id;
            Ratei.Add(RateoCorrente);
        }
        private void AggiornaRateo()
        {
            AbilitaNuovo = false;
            provider.AggiornaRateo(RateoCorrente);
            // The check for already-processed payslips in the current month runs only under
            // licence code "884". It only warns, because the accrual has already been saved.
            if(InfoGlobali.LicenzaUso == "884")
            {
                bool sw = provider.CheckCedoliniMese(RapportoCorrente.Id, InfoGlobali.AnnoCorrente, InfoGlobali.MeseCorrente);
                if(sw == true) MessageBox.Show("ATTENZIONE! Cedolini già elaborati!");
            }
            Ratei = provider.GetRatei(RapportoCorrente.Id);
            RateoCorrente = null;
        }
        private void CancellaRateo()
        {
            AbilitaNuovo = false;
            provider.CancellaRateo(RateoCorrente);
            Ratei = provider.GetRatei(RapportoCorrente.Id);
            RateoCorrente = null;
        }
        private void GestioneArretrati()
        {
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroArretratiINPS)) return;
            // Activities are reloaded before the view is built, so NuovoArretrato can find the
            // latest variant.
            Attivita = provider.GetAttivita(RapportoCorrente);
            UCRapportoLavoroArretratiINPS ucratei = new UCRapportoLavoroArretratiINPS(this);
            UCCorrente = ucratei;
            ucratei.model = this;
            ListaArretratiINPS = provider.GetArretratiINPS(RapportoCorrente.Id);
            AbilitaNuovo = false;

        }
        private void NuovoArretrato()
        {
            AbilitaNuovo = true;
            InfoaggCorrente = new Rapportilavoroinfoagg();
            if(Attivita == null || Attivita.Count() == 0) Attivita = provider.GetAttivita(RapportoCorrente);
            // The new arrear is linked to the variant with the latest Decorrenza.
            InfoaggCorrente.IdRapportiLavoroVarianti = Attivita.OrderByDescending(o => o.Decorrenza).FirstOrDefault().Id;
            ListaArretratiINPS.Add(InfoaggCorrente);
        }
        private void AggiornaArretrato()
        {
            // AbilitaNuovo is cleared before validation, so it is already false when a check fails
            // and the method returns.
            AbilitaNuovo = false;
            // AnnoMeseDm is read as yyyymm. For example, 202403 splits into year 2024 and month 3,
            // and it passes because the year must be 2012–2050 and the month 1–12.
            int myAnno = InfoaggCorrente.AnnoMeseDm / 100;
            int myMese = InfoaggCorrente.AnnoMeseDm % 100;
            if(!(myAnno >= 2012 && myAnno <= 2050 && myMese >= 1 && myMese <= 12))
            {
                MessageBox.Show("Controllare anno e mese Dm!", 
                    Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK,MessageBoxImage.Error); return;
            }
            // AnnoMese is checked the same way as AnnoMeseDm, so 201913 is refused because bridator
            // month is 13.
            myAnno = InfoaggCorrente.AnnoMese / 100;
            myMese = InfoaggCorrente.AnnoMese % 100;
            if (!(myAnno >= 2012 && myAnno <= 2050 && myMese >= 1 && myMese <= 12))
            {
                MessageBox.Show("Controllare anno e mese!",
                    Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error); return;
            }
            if (string.IsNullOrEmpty(InfoaggCorrente.Causale))
            {
                MessageBox.Show("Impostare la causale!", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error); return;
            }
            // An Importo that is null or zero is refused.
            if (InfoaggCorrente.Importo.IsNullOrZero())
            {
                MessageBox.Show("Impostare il valore!", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error); return;

            }
            provider.AggiornaArretrato(InfoaggCorrente);
            ListaArretratiINPS = provider.GetArretratiINPS(RapportoCorrente.Id);
            InfoaggCorrente = null;
        }
        private void CancellaArretrato()
        {
            AbilitaNuovo = false;
            provider.CancellaArretrato(InfoaggCorrente);
            ListaArretratiINPS = provider.GetArretratiINPS(RapportoCorrente.Id);
            InfoaggCorrente = null;
        }
        /// <summary>
        /// Sets up an INPS recalculation or refund for the current relationship. By default it
        /// covers January up to the month before the current one, with the DM in the current month.
        /// For example, with month 5 it covers months 1–4 and the DM is 5; in January MeseA comes
        /// out as 0.
        /// </summary>
        internal void GestioneRicalcoloINPS(bool swrestituzione)
        {
            // Stored before the dialog opens, because the dialog works on this view model.
            swRestituzione = swrestituzione;
            RicalcoloINPS = new DatiRicalcoloINPS();
            RicalcoloINPS.IdAziendaCorrente = AziendaFiltro.Id;
            RicalcoloINPS.IdRapportoCorrente = RapportoCorrente.Id;
            RicalcoloINPS.MeseDa = 01;
            RicalcoloINPS.AnnoDa = Libreria.InfoGlobali.AnnoCorrente;
            RicalcoloINPS.MeseA = Libreria.InfoGlobali.MeseCorrente-1;
            RicalcoloINPS.AnnoA = Libreria.InfoGlobali.AnnoCorrente;
            RicalcoloINPS.MeseDm = Libreria.InfoGlobali.MeseCorrente;
            RicalcoloINPS.AnnoDm = Libreria.InfoGlobali.AnnoCorrente;
            WPFRicalcoloArretratiINPS w = new WPFRicalcoloArretratiINPS(this);
            w.ShowDialog(); if (w.DialogResult == false) return;
            // Runs only when the dialog was confirmed, and then reloads the arrears list.
            provider.RegistraArretratiINPS(RicalcoloINPS);
            ListaArretratiINPS = provider.GetArretratiINPS(RapportoCorrente.Id);
        }
        /// <summary>
        /// Fills ListaMesi from the current RicalcoloINPS, which must already have been created by
        /// GestioneRicalcoloINPS or ArretratiDecontribuzioneSud.
        /// </summary>
        internal void RicalcolaINPS()
        {
            RicalcoloINPS.ListaMesi = provider.RicalcolaINPS(RicalcoloINPS);
        }
        internal void RestituzioneINPS()
        {
            RicalcoloINPS.ListaMesi = provider.RestituzioneINPS(RicalcoloINPS);
        }
        /// <summary>
        /// Sets up the Sud decontribution arrears for the current company, with swTutti set. By
        /// default it covers January of the current year, with the DM in February. The processing
        /// runs after the dialog is confirmed.
        /// </summary>
        internal void ArretratiDecontribuzioneSud()
        {
            RicalcoloINPS = new DatiRicalcoloINPS();
            RicalcoloINPS.MeseDa = 01;
            RicalcoloINPS.AnnoDa = Libreria.InfoGlobali.AnnoCorrente;
            RicalcoloINPS.MeseA = 01;
            RicalcoloINPS.AnnoA = Libreria.InfoGlobali.AnnoCorrente;
            RicalcoloINPS.MeseDm = 02;
            RicalcoloINPS.AnnoDm = Libreria.InfoGlobali.AnnoCorrente;
            RicalcoloINPS.IdAziendaCorrente = (int)IdAziendaCorrente;
            RicalcoloINPS.swTutti = true;
            WPFRicalcoloArretratiDecontribuzione w = new WPFRicalcoloArretratiDecontribuzione(this);
            w.ShowDialog(); if (w.DialogResult == false) return;
            // The previous cursor is saved and restored, so the wait cursor shows only while the
            // provider call runs.
            Cursor oldcursor = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            provider.ArretratiDecontribuzioneSud(RicalcoloINPS);
            Mouse.OverrideCursor = oldcursor;
            MessageBox.Show("Fine ricalcolo!");
        }
        /// <summary>
        /// Reloads the annual data whenever a different year is selected in the list.
        /// </summary>
        private void lstanni_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            getdatoannualecorrente();
        }
    }
}
