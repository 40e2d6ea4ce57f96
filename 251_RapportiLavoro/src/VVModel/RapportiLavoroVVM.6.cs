/*
 * Backs the employment-relationship screens of a WPF view-model. The enable predicates decide,
 * from the currently selected records, whether each command may run. The other methods pass the
 * selected employee, relationship, bank account, family member or yearly record to `provider` to
 * save or delete it, then reload the bound collections. The button-panel builders store the panel
 * in `Pannello` and attach the handlers that swap `UCCorrente`. The family and yearly-data methods
 * share `DipendenteCorrente`, `AnnoCorrente`, `DatiAnnualiCorrenti` and `ListaAnagraficaCarichi`,
 * so they rely on `GetDatiAnnuali` having run first.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using RapportiLavoro.Model;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Varie;
using Libreria;
using Libreria.GestioneTabelle;
using ModificaCedolini;
using ModificaCedolini.InputCedolini;
using RapportiLavoro.Contratti;
using RapportiLavoro.EstrazioneOre;
using Unilav;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        #region AbilitaCommand

        /// <summary>
        /// Deleting a family member needs a selected member with a nonzero Id; a member whose Id is
        /// still 0 keeps the command disabled.
        /// </summary>
        private bool AbilitaCancellaFamiliariCommad()
        {
            if (FamiliareCorrente == null) return false;
            return FamiliareCorrente.Id != 0;
        }

        /// <summary>
        /// Like the family-member check, deleting the selected year's data needs a record with a
        /// nonzero Id.
        /// </summary>
        private bool AbilitaCancellaDatiAnnualiCommad()
        {
            if (DatiAnnualiCorrenti == null) return false;
            return DatiAnnualiCorrenti.Id != 0;
        }

        /// <summary>
        /// Duplicating uses the same condition as deleting: the year being copied must be a
        /// selected record with a nonzero Id.
        /// </summary>
        private bool AbilitaDuplicaDatiAnnualiCommad()
        {
            if (DatiAnnualiCorrenti == null) return false;
            return DatiAnnualiCorrenti.Id != 0;
        }

        /// <summary>
        /// Saving checks only validity, not the Id, so a year created in memory but never stored
        /// can still be saved.
        /// </summary>
        private bool AbilitaAggiornaDatiAnnualiCommand()
        {
            if (DatiAnnualiCorrenti == null) return false;
            return DatiAnnualiCorrenti.IsValid;
        }

        /// <summary>
        /// Printing family allowances is allowed only when the loaded family unit has at least one
        /// member.
        /// </summary>
        private bool AbilitaStampaAssegniCommand()
        {
            if (NucleoFamiliareCorrente == null || NucleoFamiliareCorrente.Count <= 0) return false;
            return true;
        }

        /// <summary>
        /// Deleting a pay element only needs a current pay-activity value to be selected.
        /// </summary>
        private bool AbilitaCancellaElementoCommand()
        {
            return ValorePagaAttivitaCorrente != null;
        }

        /// <summary>
        /// Emptying the UNILAV list makes sense only when the list holds at least one entry.
        /// </summary>
        private bool AbilitaSvuotaUnilavCommand()
        {
            if (ListaUnilav == null || ListaUnilav.Count <= 0) return false;
            return true;
        }

        private bool AbilitaAggiornaImportiExtraCommand()
        {
            return true;
        }

        /// <summary>
        /// Generating the UNILAV file uses the same rule as emptying: at least one entry in the
        /// list.
        /// </summary>
        private bool AbilitaFileUnilavCommand()
        {
            if (ListaUnilav == null || ListaUnilav.Count <= 0) return false;
            return true;
        }

        /// <summary>
        /// `DateTime.MinValue` marks an unset UNILAV date, so loading by date stays disabled until
        /// a date is chosen.
        /// </summary>
        private bool AbilitaCaricaPerDataCommand()
        {
            if (DataUnilav == DateTime.MinValue) return false;
            return true;
        }

        /// <summary>
        /// Delegates the company lookup by Id to `WPFRicercaAzienda`.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende GetAzienda(int idazienda)
        {
	        return WPFRicercaAzienda.GetAzienda(idazienda);
        }

        /// <summary>
        /// Deleting an entity withholding only needs a current `RitenuteEntiCorrente`.
        /// </summary>
        private bool AbilitaCancellaEnteCommand()
        {
            return RitenuteEntiCorrente != null;
        }

        private bool AbilitaAggiungiEnte()
        {
            // `IndexOf` returns -1 only when the entity is not already linked to the relationship,
            // so the same entity cannot be added twice. Equality follows the element type's
            // `Equals`.
            return EnteDaAggiungere != null && EntiRapportoCorrente.IndexOf(EnteDaAggiungere) == -1;
        }

        /// <summary>
        /// Saving the tax-assistance record requires a selected record whose starting month falls
        /// between 6 and 11 inclusive, as well as a valid record. For example, a starting month of
        /// 5 or 12 disables the command.
        /// </summary>
        private bool AbilitaAggiorna730Command()
        {
            if (AssistenzaFiscaleCorrente == null) return false;

            if (AssistenzaFiscaleCorrente.MeseIniziale < 6 || AssistenzaFiscaleCorrente.MeseIniziale > 11) return false;

            return AssistenzaFiscaleCorrente.IsValid;
        }

        /// <summary>
        /// Deleting the tax-assistance record needs one that has already been stored, meaning its
        /// Id is nonzero.
        /// </summary>
        private bool AbilitaCancella730Command()
        {
            if (AssistenzaFiscaleCorrente == null) return false;
            return AssistenzaFiscaleCorrente.Id != 0;
        }

        /// <summary>
        /// A deduction charge can be saved only if it has a table entry. A new charge (Id 0) is
        /// also rejected when that table entry already appears in `RapportoCorrenteOneriCorrenti`,
        /// so each table entry is added at most once per relationship. A stored charge (Id nonzero)
        /// is not caught by that check, even though its own table entry is in the list.
        /// </summary>
        private bool AbilitaAggiornaOnereCommand()
        {
            if (OnereCorrente == null) return false;
            if (OnereCorrente.IdTabella == 0)
                return false;
            if (OnereCorrente.Id == 0 && OnereCorrente.IdTabella != 0 && RapportoCorrenteOneriCorrenti.Where(x => x.IdTabella == OnereCorrente.IdTabella).Count() != 0)
                return false;
            return OnereCorrente.IsValid;
        }

        /// <summary>
        /// Deleting a deduction charge needs a stored record, meaning one with a nonzero Id.
        /// </summary>
        private bool AbilitaCancellaOnereCommand()
        {
            if (OnereCorrente == null) return false;
            return OnereCorrente.Id != 0;
        }

        private bool AbilitaNuoviOneriCommand()
        {
            return true;
        }

        private bool AbilitaCancellaOneriCommand()
        {
            return true;
        }

        /// <summary>
        /// Adding a UNILAV entry needs both a chosen type (nonzero) and a set date.
        /// </summary>
        private bool AbilitaAggiungiUnilav()
        {
            return TipoUnilavCorrente != 0 && DataUnilav != DateTime.MinValue;
        }
        #endregion

        /// <summary>
        /// Deletes a relationship by Id through the provider, with no confirmation and no change to
        /// the in-memory lists.
        /// </summary>
        public bool CancellaRapportoLavoro(int id)
        {
	        return provider.CancellaRapportoLavoro(id);
        }

        /// <summary>
        /// Asks for confirmation, deletes the current relationship, removes it from the employee's
        /// list and then chooses the next relationship to show. It returns false if the user
        /// declines or the provider fails, and true once the deletion has gone through.
        /// </summary>
        public bool CancellaRapportoLavoro()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return false; 
			if (!provider.CancellaRapportoLavoro(RapportoCorrente)) return false;
            DipendenteCorrente.RapportiLavoro.Remove(RapportoCorrente);
            // With relationships left, it picks the latest one hired on or before the first day of
            // the working month. If none qualifies, `Last()` on the empty sequence throws
            // `InvalidOperationException`. If the list is now empty, the whole relationship screen
            // is closed.
            if (DipendenteCorrente.RapportiLavoro.Count != 0)
            {
                DateTime datadec = new DateTime(InfoGlobali.AnnoCorrente, InfoGlobali.MeseCorrente, 1);
                try
                {
                    // Example: with one relationship hired before the first of the working month
                    // and one hired after it, only the earlier one passes the filter, so it
                    // becomes current as a clone.
                    RapportoCorrente = (Rapportilavoro)DipendenteCorrente.RapportiLavoro.Where(x => x.DataAssunzione <= datadec).OrderBy(x => x.DataAssunzione).Last().Clone();
                }
                catch (InvalidOperationException)
                {
                    // In this fallback the last list item itself, not a clone, becomes current,
                    // and its last activity is loaded. With no activities, `AttivitaCorrente` is
                    // cleared.
                    RapportoCorrente = (Rapportilavoro)DipendenteCorrente.RapportiLavoro.Last();
                    ObservableCollection<Rapportilavorovarianti> va = provider.GetAttivita(RapportoCorrente);
                    if (va.Count != 0)
                        AttivitaCorrente = (Rapportilavorovarianti)provider.GetAttivita(RapportoCorrente).Last();
                    else
                        AttivitaCorrente = null;
                }
            }
            else
                ChiudiGestioneRapporto();
            return true;
        }

        /// <summary>
        /// Raises change notifications for both filter properties so bound controls re-read them.
        /// </summary>
        private void variafiltri()
        {
            OnPropertyChanged("StatoFiltro");
            OnPropertyChanged("InForzaAllaDataFiltro");
        }

        /// <summary>
        /// Saves the current employee and relationship and returns true only when the provider
        /// reports success.
        /// </summary>
        public bool AggiornaRapportoLavoro()
        {
            // A default account with Id 0 has not been stored yet, so it is added, and the account
            // list reloaded, before the relationship is saved.
            if (ContoCorrentePredefinito != null)
            {
                if (ContoCorrentePredefinito.Id == 0)
                    SalvaContoCorrente(ContoCorrentePredefinito);
            }

            // Clearing the union or fund also clears bridator dependent profile, so no profile is left
            // pointing to a removed parent.
            if (RapportoCorrente.IdSindacato == 0)
                RapportoCorrente.IdProfiloSindacato = 0;
            if (RapportoCorrente.IdFondo == 0)
                RapportoCorrente.IdProfiloFondo = 0;
            // The fiscal-code check can stop the save here. Any new bank account stored just above
            // stays stored.
            if (!CheckCodiceFiscale())
                return false;
            if (provider.AggiornaRapportiLavoro(DipendenteCorrente, RapportoCorrente))
            {
                // A newly created employee is not yet in `Anagrafiche`, so it is appended after
                // its first successful save. An existing one is not added twice.
                if (Anagrafiche.IndexOf(DipendenteCorrente) == -1)
                    Anagrafiche.Add(DipendenteCorrente);
                return true;
            }
            return false;
        }

        /// <summary>
        /// Rebuilds the fiscal code from surname, name, sex, birth date and birth place, and
        /// compares it with the stored code as an exact string match. The check runs only when both
        /// a code and a birth date are present. A mismatch asks the user, and the method returns
        /// false only if the user answers No.
        /// </summary>
        private bool CheckCodiceFiscale()
        {
            bool continua = true;
            if (!string.IsNullOrEmpty(DipendenteCorrente.DatiAnagrafici.CodiceFiscale) && DipendenteCorrente.DatiAnagrafici.DataNascita.IsNullOrZero() == false)
            {
                string cf = CodiceFiscale.Formazione(DipendenteCorrente.DatiAnagrafici.Cognome, DipendenteCorrente.DatiAnagrafici.Nome,
                                                     DipendenteCorrente.DatiAnagrafici.Sesso, DipendenteCorrente.DatiAnagrafici.DataNascita.Value,
                                                     DipendenteCorrente.DatiAnagrafici.LuogoNascita);
                if (cf != DipendenteCorrente.DatiAnagrafici.CodiceFiscale)
                {
                    if (MessageBox.Show("Codice fiscale non conforme ai dati anagrafici! Confermi lo stesso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning) == MessageBoxResult.No)
                        continua = false;
                }
            }
            return continua;
        }

        /// <summary>
        /// Passes the selected account to the provider to be marked as the default.
        /// </summary>
        public void RendiPredefinito()
        {
            provider.RendiPredefinito(ContoCorrentePredefinito);
        }

        /// <summary>
        /// Saves changes to the selected bank account through the provider.
        /// </summary>
        public void AggiornaContoCorrente()
        {
            provider.AggiornaContoCorrente(ContoCorrentePredefinito);
        }

        /// <summary>
        /// Reloads the bank accounts for the current employee's registry Id.
        /// </summary>
        public void CaricaContiCorrenti()
        {
            ContiCorrenti = provider.GetContiCorrenti(DipendenteCorrente.DatiAnagrafici.Id);
        }

        /// <summary>
        /// Stores the account and then reloads the whole list, so the bound list shows the new
        /// record as the provider returns it.
        /// </summary>
        private void SalvaContoCorrente(Conticorrenti ContoCorrentePredefinito)
        {
            provider.AggiungiContoCorrente(ContoCorrentePredefinito);
            ContiCorrenti = provider.GetContiCorrenti(DipendenteCorrente.DatiAnagrafici.Id);
        }

        /// <summary>
        /// Leaves the relationship screen: reloads the main data, clears the central controls,
        /// deselects the panel, exits the page and clears the current activity.
        /// </summary>
        internal void ChiudiGestioneRapporto()
        {
            CaricaDati();
            listauccentrali.Clear();
            PannelloAttivo = null;
            InfoPage.EsciPage(ListaUC);
            AttivitaCorrente = null;
        }
        /// <summary>
        /// The new relationship is added to the employee's list before it is ever saved, so it
        /// appears alongside the stored ones.
        /// </summary>
        private void NuovoRapporto()
        {
            RapportoCorrente = NuovoRapportoDiLavoro();
            DipendenteCorrente.RapportiLavoro.Add(RapportoCorrente);
        }

        /// <summary>
        /// Fills the main panel with its buttons. It keeps the panel in `Pannello` so the handlers
        /// can change the highlighted button later.
        /// </summary>
        public void CreaPannelloRapporti(PannelloBottoni stackPanel1)
        {
            Pannello = stackPanel1;
	        stackPanel1.Svuota();
	        stackPanel1.AggiungiBottone("Elenchi", GestioneStampaElenco);
	        stackPanel1.AggiungiBottone("Dichiarazione Detrazioni", GestioneDetrazioni);
	        stackPanel1.AggiungiBottone("Controllo Arretrati Anf", ControlloArretratiAnf);
	        stackPanel1.AggiungiBottone("Assegni familiari", GestioneANF);
	        stackPanel1.AggiungiBottone("UNILAV", GestioneUnilav);
	        stackPanel1.AggiungiBottone("Tesserini", GestioneTesserini);
	        stackPanel1.AggiungiBottone("Importi Extra", GestioneImportiExtra);
	        stackPanel1.AggiungiBottone("Stampa Ratei", GestioneStampaRatei);
	        stackPanel1.AggiungiBottone("Ricerca rapporti", GestioneRicercaRapporti);
	        stackPanel1.AggiungiBottone("Scelta TFR", GestioneSceltaTfr);
            // This button appears only for one fixed year and only before its fourth month.
            if (InfoGlobali.AnnoCorrente == 2016 && InfoGlobali.MeseCorrente < 4)
                 stackPanel1.AggiungiBottone("Arr. CIG Appr.", ArretratiApprendisti);
			stackPanel1.AggiungiBottone("Operazioni Straordinarie", OperazioniStraordinarie);
			// This button appears only until a fixed day, compared with today's date.
			if (DateTime.Today <= new DateTime (2025, 5, 16))
				stackPanel1.AggiungiBottone("Arretrati decontrib. SUD", ArretratiDecontribuzioneSud);
			// The documents button needs debug mode or a positive quantity for module 71 in the
			// current year.
			if (InfoGlobali.ModalitaDebug || Libreria.Varie.LeggiQuantitaModulo(71, AnnoCorrente) > 0)
			{
				stackPanel1.AggiungiBottone("Invio Documenti", InvioWebDocumenti);
			}
			// This button needs a specific licence code and is shown only until a fixed day.
			if (InfoGlobali.LicenzaUso == "28" && DateTime.Today <= new DateTime(2024, 12, 01))
				stackPanel1.AggiungiBottone("Operazioni Straordinarie Bis", PastificioZenreZa);
        }

        /// <summary>
        /// Builds the per-relationship panel and highlights "Principale", the first button.
        /// </summary>
        public void CreaPannelloRapportiLavoro(PannelloBottoni stackPanel)
        {
            Pannello = stackPanel;
	        stackPanel.Svuota();
	        stackPanel.AggiungiBottone("Principale", GestioneRapportoPrincipale);
	        stackPanel.AggiungiBottone("Altri Dati", GestioneAltriDati);
	        stackPanel.AggiungiBottone("Altri dati 2", GestioneAltriDati2);
	        stackPanel.AggiungiBottone("Dati TFR", GestioneTFR);
	        stackPanel.AggiungiBottone("Familiari", GestioneFamiliari);
	        stackPanel.AggiungiBottone("Rapporti Precedenti", GestioneRapportiPrecedenti);
	        stackPanel.AggiungiBottone("Attività", GestioneAttivita);
	        stackPanel.AggiungiBottone("Gestione Ratei", GestioneRatei);
	        stackPanel.AggiungiBottone("Dati Annuali", GestioneRapportiDatiAnnuali);
	        stackPanel.AggiungiBottone("Assistenza Fiscale", GestioneAssistenzaFiscale);
	        stackPanel.AggiungiBottone("Oneri Per Detrazioni", GestioneOneri);
	        stackPanel.AggiungiBottone("Progressivi", GestioneProgressivi);
	        stackPanel.AggiungiBottone("Inpdap", GestioneInpdap);
	        stackPanel.AggiungiBottone("Presenze", GestionePresenze);
			// The extra-data button appears only for one licence code or in debug mode.
			if (InfoGlobali.LicenzaUso == "21" || InfoGlobali.ModalitaDebug)
				stackPanel.AggiungiBottone("Dati aggiuntivi", DatiAggiuntiviSEA);
	        stackPanel.AggiungiBottone("Note", GestioneNote);
	        stackPanel.AggiungiBottone("Allegati", GestioneAllegati);
	        stackPanel.AggiungiBottone("Arretrati INPS", GestioneArretratiINPS);
			stackPanel.BottoneAttivo = "Principale";
        }

	    /// <summary>
	    /// Opens the attachments window. An unsaved relationship (Id 0) is skipped.
	    /// </summary>
	    internal void GestioneAllegati()
	    {
		    if (RapportoCorrente.Id == 0)
			    return;
		    // The three answers pick the target: Yes attaches to the person's registry record, No
		    // (the default) to the relationship, and Cancel closes without opening anything.
		    MessageBoxResult choice = MessageBox.Show("Allegati all'anagrafica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
		    if (choice == MessageBoxResult.Cancel)
			    return;

		    GestioneAnagrafica.WPFGestioneDocumenti.Documenti doc = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
		    // Relationship documents use the relationship Id with prefix "RL". Registry documents
		    // use the registry Id with prefix "AN".
		    if (choice == MessageBoxResult.No)
		    {
				doc.Id = RapportoCorrente.Id;
			    doc.Prefisso = "RL";
		    }
		    else
		    {
			    doc.Id = DipendenteCorrente.DatiAnagrafici.Id;
			    doc.Prefisso = "AN";
            }

            GestioneAnagrafica.WPFGestioneDocumenti a = new GestioneAnagrafica.WPFGestioneDocumenti(doc);
            a.ShowDialog();
		}

		/// <summary>
		/// Builds the panel for a relationship's variant data. Each button gets its own handler and
		/// an extra numeric argument.
		/// </summary>
		public void CreaPannelloRapportiLavoroVarianti(PannelloBottoni stackPanel)
        {
            Pannello = stackPanel;
	        stackPanel.Svuota();
	        stackPanel.AggiungiBottone("El. Retributivi", GestioneElementiRetributivi, 78);
	        stackPanel.AggiungiBottone("Orario Lavoro", GestioneOrarioSettimanale, 78);
	        stackPanel.AggiungiBottone("Altri Dati", GestioneAltriDatiVarianti, 75);
	        stackPanel.AggiungiBottone("Altri Enti", GestioneRitenuteEnti, 75);
	        stackPanel.AggiungiBottone("Dati Collab.", GestioneDatiCoCoCo, 78);
	        stackPanel.AggiungiBottone("Dati Agricoli", GestioneDatiAgricoli, 78);
	        stackPanel.AggiungiBottone("Dati Edili", GestioneDatiEdili, 78);
	        stackPanel.AggiungiBottone("Dati Marittimi", GestioneDatiMarittimi, 78);
	        stackPanel.AggiungiBottone("Apprendistato", GestioneApprendistato, 84);
        }

        /// <summary>
        /// Returns to the main relationship control. It clears the current activity first, even
        /// when that control is already shown and nothing else changes.
        /// </summary>
        private void GestioneRapportoPrincipale()
        {
            AttivitaCorrente = null;
            if (UCCorrente.GetType() == typeof (UCRapportoLavoroPrincipale)) return;
            UCRapportoLavoroPrincipale uc = new UCRapportoLavoroPrincipale();
            UCCorrente = uc;
            Pannello.BottoneAttivo = "Principale";
        }

        /// <summary>
        /// Creates an unsaved relationship for the current company. The hire date is now plus one
        /// day, keeping the time of day. The status and Uniemens codes are fixed defaults, and the
        /// hiring sequence number comes from the provider. `IdAziendaCorrente` must have a value,
        /// or `.Value` throws.
        /// </summary>
        public Rapportilavoro NuovoRapportoDiLavoro()
        {
            Rapportilavoro nuovorap = new Rapportilavoro();
            nuovorap.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            nuovorap.DataAssunzione = DateTime.Now.AddDays(1);
            nuovorap.Stato = "F";
            nuovorap.TipoAssunzioneUniemens = "1";
            nuovorap.TipoLavoratoreUniemens = "0";
            nuovorap.ProgressivoAssunzione =
                provider.GetProgressivoAssunzioni(IdAziendaCorrente.Value); 
            return nuovorap;
        }

		#region Familiari

        /// <summary>
        /// Opens the family control unless it is already shown. It loads the family unit, wires the
        /// list and year events to the new control, and then loads the yearly data, which may
        /// itself ask to create a first year.
        /// </summary>
        private void GestioneFamiliari()
        {
            if (UCCorrente.GetType() == typeof (UCRapportiLavoroFamiliari)) return;
            NucleoFamiliareCorrente = provider.GetNucleoFamiliare(DipendenteCorrente);
            UCRapportiLavoroFamiliari uc = new UCRapportiLavoroFamiliari();
            uc.lstnucleo.MouseDoubleClick += lstnucleo_MouseDoubleClick;
            uc.lstnucleo.SelectionChanged += lstnucleo_SelectionChanged;
	        uc.lstanni.SelectionChanged += CambiaAnno;
            UCCorrente = uc;
            GetDatiAnnuali();
			// Dependants are read only when a year record ended up selected.
			if (DatiAnnualiCorrenti != null)
				ListaAnagraficaCarichi = provider.GetAnagraficaCarichi(DatiAnnualiCorrenti);
		}

        /// <summary>
        /// Editing works on a clone, so changes made in the dialog do not touch the list item until
        /// it is saved and the list reloaded.
        /// </summary>
        private void lstnucleo_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            ListView currlv = sender as ListView;
            if (currlv == null) return;
            if (currlv.SelectedItem == null) return;
            FamiliareCorrente = (Anagraficafamiliari)(currlv.SelectedItem as Anagraficafamiliari).Clone();
        }

        /// <summary>
        /// A double-click edits a clone of the clicked member in the dialog. If nothing is
        /// selected, or the dialog leaves `FamiliareCorrente` null, nothing is saved.
        /// </summary>
        private void lstnucleo_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
	        ListView lv = sender as ListView;
            if (lv == null) return;
            FamiliareCorrente = (Anagraficafamiliari)(lv.SelectedItem as Anagraficafamiliari)?.Clone();
            if (FamiliareCorrente == null) return;
            WPFNuovaAnagraficaFamiliare wind = new WPFNuovaAnagraficaFamiliare(this);
            wind.ShowDialog();
            if (FamiliareCorrente != null)
                AggiornaFamiliare();
        }

        /// <summary>
        /// Saves the member, then reloads the family unit and the yearly data so the dependants
        /// reflect the change.
        /// </summary>
        private void AggiornaFamiliare()
        {
            provider.AggiornaFamiliare(FamiliareCorrente);
            NucleoFamiliareCorrente = provider.GetNucleoFamiliare(DipendenteCorrente);
            GetDatiAnnuali();
        }

        /// <summary>
        /// The member's dependant rows are deleted before the member itself, so no dependant row is
        /// left pointing to a removed member.
        /// </summary>
        private void CancellaFamiliare()
        {
			provider.CancellaTuttiCarichi(FamiliareCorrente.Id);
			provider.CancellaFamiliare(FamiliareCorrente);
            NucleoFamiliareCorrente = provider.GetNucleoFamiliare(DipendenteCorrente);
            CostruisciCarichiAnnuali();
        }

        /// <summary>
        /// Clearing `FamiliareCorrente` first makes the dialog start empty. A null value after the
        /// dialog means the user did not create anyone.
        /// </summary>
        private void NuovoFamiliare()
        {			
            FamiliareCorrente = null;
            WPFNuovaAnagraficaFamiliare wind = new WPFNuovaAnagraficaFamiliare(this);
			wind.ShowDialog();
            if (FamiliareCorrente == null) return;
            // Adding a spouse (relation "C") to an employee whose marital status is not "C" offers
            // to update the status, which is saved to the registry right away.
            if (FamiliareCorrente.Relazione.Codice == "C" && DipendenteCorrente.DatiAnagrafici.StatoCivile != "C")
            {
                MessageBoxResult choice = MessageBox.Show("Attenzione, il dipendente non risulta coniugato/a. Cambio lo stato civile?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (choice == MessageBoxResult.Yes)
                {
                    DipendenteCorrente.DatiAnagrafici.StatoCivile = "C";
                    provider.AggiornaAnagrafica(DipendenteCorrente.DatiAnagrafici);
                }
            }

            provider.AggiornaFamiliare(FamiliareCorrente);
			// The selection is cleared after saving, so a later edit does not reuse the member
			// just added.
			FamiliareCorrente = null;
            NucleoFamiliareCorrente = provider.GetNucleoFamiliare(DipendenteCorrente);
			CostruisciCarichiAnnuali();            
        }
		#endregion
        
        /// <summary>
        /// Deletes each dependant row of the selected year before the year record itself, then
        /// reloads.
        /// </summary>
        private void CancellaDatiAnnuali()
        {
            foreach (Anagraficacarichi anag in ListaAnagraficaCarichi)
                provider.CancellaAnagraficaCarichi(anag);
            provider.CancellaDatiAnnuali(DatiAnnualiCorrenti);
            GetDatiAnnuali();
        }

        private void DuplicaDatiAnnuali()
        {
            NuoviDatiAnnuali(true);
        }

        private void NuovoDatiAnnuali()
        {
            NuoviDatiAnnuali(false);
        }

        /// <summary>
        /// Asks for a year in a four-digit integer box. Cancel or 0 aborts. If that year already
        /// exists, the user can jump to it instead, and no new data is created.
        /// </summary>
        private void NuoviDatiAnnuali(bool duplica)
        {
            Controlli.InputBox modal = new Controlli.InputBox("Imposta l'anno", TipoTexbox.Intero, 4);
            modal.ShowDialog();
            if (modal.DialogResult == false) return;
            int annoduplicazione = Convert.ToInt16(modal.Valore);
            if (annoduplicazione == 0) return;

            // L'anno non è nullo, controllo se esiste altro anno con i dati
            Anagraficadatiannuali altroanno = ListaDatiAnnuali.FirstOrDefault(x => x.AnnoDecorrenza == annoduplicazione);
            if (altroanno != null)
            {
                MessageBoxResult choice = MessageBox.Show("Dati già presenti per l'anno richiesto, vuoi visualizzarli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (choice == MessageBoxResult.No) return;
                AnnoCorrente = altroanno.AnnoDecorrenza;
                DatiAnnualiCorrenti = altroanno;
                GetDatiAnnuali();
            }
            else
            {
	            Anagraficadatiannuali tmpdatiannuali;
                if (duplica)
                {
                    // Duplication copies the current year and each of its dependant rows with Id
                    // 0, so they will be inserted as new records. Each copied row points to the
                    // new year object. Example: duplicating year N to year N+1 gives a year N+1
                    // record with the same values and the same dependants.
                    tmpdatiannuali = DatiAnnualiCorrenti.Clone() as Anagraficadatiannuali;
                    tmpdatiannuali.Id = 0;
                    tmpdatiannuali.AnnoDecorrenza = annoduplicazione;
                    ObservableCollection<Anagraficacarichi> newlist = new ObservableCollection<Anagraficacarichi>();
                    foreach (Anagraficacarichi anagcar in ListaAnagraficaCarichi)
                    {
                        Anagraficacarichi tmpcar = anagcar.Clone() as Anagraficacarichi;
                        tmpcar.Id = 0;
                        tmpcar.DatiAnnuali = tmpdatiannuali;
                        newlist.Add(tmpcar);
                    }
                    ListaAnagraficaCarichi = newlist;
                    DatiAnnualiCorrenti = tmpdatiannuali;
                    AnnoCorrente = annoduplicazione;
                }
                else
                {
                    // A new blank year keeps only which family members are listed, with a fresh
                    // empty row per member linked to `tmpdatiannuali`. If rows exist,
                    // `DatiAnnualiCorrenti` ends up as `tmpdatiannuali`; otherwise it stays the
                    // separately built record.
                    tmpdatiannuali = new Anagraficadatiannuali(annoduplicazione, DipendenteCorrente.DatiAnagrafici.Id);
                    DatiAnnualiCorrenti = new Anagraficadatiannuali();
                    DatiAnnualiCorrenti.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
                    DatiAnnualiCorrenti.AnnoDecorrenza = annoduplicazione;
                    ObservableCollection<Anagraficacarichi> newlist = new ObservableCollection<Anagraficacarichi>();
	                // When no dependant list is loaded yet, the new year record is stored first
	                // and bridator dependant rows are read from the provider.
	                if (ListaAnagraficaCarichi == null)
	                {
						provider.AggiornaDatiAnnuali(tmpdatiannuali);
		                ListaAnagraficaCarichi = provider.GetAnagraficaCarichi(tmpdatiannuali);
					}
                    foreach (Anagraficacarichi anagcar in ListaAnagraficaCarichi)
                    {
                        Anagraficacarichi tmpcar = new Anagraficacarichi();
                        tmpcar.Id = 0;
						tmpcar.DatiAnnuali = tmpdatiannuali;
                        DatiAnnualiCorrenti = tmpdatiannuali;
                        tmpcar.IdFamiliare = anagcar.IdFamiliare;
                        newlist.Add(tmpcar);
                    }
                    ListaAnagraficaCarichi = newlist;
                }

                // The new year is added to the in-memory lists and becomes current. Apart from the
                // store above, when no dependants were loaded, it is saved only through
                // `AggiornaDatiAnnuali`.
                ListaDatiAnnuali.Add(DatiAnnualiCorrenti);
                ListaAnniRedditi.Add(annoduplicazione);
				AnnoCorrente = annoduplicazione;
				CostruisciCarichiAnnuali();
			}
        }

        /// <summary>
        /// Loads all years for the employee and selects the one matching `AnnoCorrente`. With no
        /// years at all, it offers to create and store one for that year. With years but none
        /// matching, it moves to the latest one. Example: stored years N-3 and N-1 with
        /// `AnnoCorrente` N selects N-1 and sets `AnnoCorrente` to N-1.
        /// </summary>
        public void GetDatiAnnuali()
        {
            ListaDatiAnnuali = provider.GetDatiAnnuali(DipendenteCorrente);
            DatiAnnualiCorrenti = ListaDatiAnnuali.FirstOrDefault(x => x.AnnoDecorrenza == AnnoCorrente);
            if (DatiAnnualiCorrenti == null && ListaDatiAnnuali.Count == 0)
            {
                MessageBoxResult choice = MessageBox.Show("Creo i dati annuali per l'anno " + AnnoCorrente, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (choice == MessageBoxResult.Yes)
                {
                    DatiAnnualiCorrenti = new Anagraficadatiannuali(AnnoCorrente, DipendenteCorrente.DatiAnagrafici.Id);
                    provider.AggiornaDatiAnnuali(DatiAnnualiCorrenti);                    
                    ListaDatiAnnuali.Add(DatiAnnualiCorrenti);
                }
            }
            else
            {
                if (DatiAnnualiCorrenti == null)
                {
                    DatiAnnualiCorrenti =
                        ListaDatiAnnuali.OrderBy(x => x.AnnoDecorrenza)
                                        .Last();
                    AnnoCorrente = (int)DatiAnnualiCorrenti.AnnoDecorrenza;
                }
            }
            // Dependants load only when a year is selected, which does not happen if the user
            // declined to create the first one.
            if (DatiAnnualiCorrenti != null)
            {
                ListaAnagraficaCarichi = provider.GetAnagraficaCarichi(DatiAnnualiCorrenti);
                CostruisciCarichiAnnuali();
            }
            // The year list is rebuilt in descending order without duplicates.
            ListaAnniRedditi = ListaDatiAnnuali.OrderByDescending(x => x.AnnoDecorrenza).Select(x => (int)x.AnnoDecorrenza).Distinct().ToList();
        }
        public void AggiornaDatiAnnuali()
        {
            provider.AggiornaDatiAnnuali(DatiAnnualiCorrenti);
            // Dependant rows are saved after their year record, so a newly inserted year gets bridator
            // key before the rows that refer to it.
            foreach (Anagraficacarichi anag in ListaAnagraficaCarichi)
                provider.AggiornaAnagraficaCarichi(anag);
            // Reloading afterwards replaces the in-memory objects with the stored ones and selects
            // the current year again.
            GetDatiAnnuali();
        }

        /// <summary>
        /// Prepares an allowance print. It defaults to print type "S" and a period starting on 1
        /// July of the current year, then lets the user adjust both in the dialog. If the dialog is
        /// not confirmed, nothing happens.
        /// </summary>
        public void StampaAssegni()
        {
            TipoStampaANF = TipiStampaANF.FirstOrDefault(x => x.Codice == "S");
            PeriodoDaAnf = new DateTime(AnnoCorrente, 7, 1);
            swStampaRedditiANF = true;
            ANF ANFcorrente = new ANF();
            ANFcorrente.Dipendente = DipendenteCorrente;
            WPFANF datefam = new WPFANF(this);
            if (datefam.ShowDialog() != true) return;
            // For type "V", the period starts from the family-change date instead of 1 July.
            if (TipoStampaANF.Codice == "V")
                PeriodoDaAnf = DataVariazioneNucleo;
            ANFcorrente.Familiari = provider.GetNucleoAnf(DipendenteCorrente, (DateTime)PeriodoDaAnf);
            Anagraficafamiliari Dipendente = new Anagraficafamiliari();
            Dipendente.DatiAnagrafici = DipendenteCorrente.DatiAnagrafici;
            // The employee is wrapped as a family entry and placed first in the member list, ahead
            // of the family members valid at the chosen date.
            ANFcorrente.Familiari.Insert(0, Dipendente);
            ANFcorrente.Reddito = getReddito(DipendenteCorrente);
            CreaFileAnf(ANFcorrente);
        }
    }
}
