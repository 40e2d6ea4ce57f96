/*
 * Builds the view model that edits mappings (raccordi) between a structure's front-office data and
 * accounting and warehouse records. The constructor loads fixed choice lists and reference lists
 * from the provider and the shared archives. CompletamentoRaccordo and CompletaMovimento later use
 * those lists to turn stored ids into display codes and descriptions. CambioStrutturaRaccordi
 * reloads and completes the current structure's mappings, NuovoRaccordo and ModificaRaccordo set
 * RaccordoCorrente and open the editor, and UCCommessa swaps editor controls by database mode; the
 * Abilita* methods gate commands on RaccordoCorrente and swButton.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using AcquisizioneFrontOffice.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using AcquisizioneFrontOffice.Model;
using Libreria;
using LibreriaContabilita.PianoConti;
using Controlli;
using static AcquisizioneFrontOffice.Model.AcquisizioneFrontOfficeClass;
using LibreriaContabilita.DataAccess;
using System.Windows;
using System.Windows.Controls;
using System.Data.Common;
using Controlli.Finestre;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
		/// <summary>
		/// Every reference list is read here, before any mapping is completed, because the
		/// completion methods resolve ids against these lists.
		/// </summary>
		public AcquisizioneFrontOfficeVVM(AcquisizioneFrontOfficeProvider provider)
		{
			this.provider = provider;
			AziendaCorrente = provider.LeggiAzienda();
			DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
			ListaTipoMovimento = new ObservableCollection<Tabelle>();
			ListaTipoMovimento.Add(new Tabelle() { Codice = "A", Descrizione = "Articoli" });
			ListaTipoMovimento.Add(new Tabelle() { Codice = "R", Descrizione = "Reparti" });
			// The same module-activation check runs three times; each result decides independently
			// whether "S" and "G" are offered and whether the warehouse section is shown.
			if (Varie.controlloattivazionemodulo(3, DateTime.Today) != false)
				ListaTipoMovimento.Add(new Tabelle() { Codice = "S", Descrizione = "Risorse" });
			ListaTipoMovimento.Add(new Tabelle() { Codice = "I", Descrizione = "Incassi" });
			if (Varie.controlloattivazionemodulo(3, DateTime.Today) != false)
				ListaTipoMovimento.Add(new Tabelle() { Codice = "G", Descrizione = "Gruppi merceologici" });
			ListaTipoMovimento.Add(new Tabelle() { Codice = "P", Descrizione = "Codici IVA (Split payment)" });
			ListaTipoMovimento.Add(new Tabelle() { Codice = "V", Descrizione = "Codici IVA (Team System/B-Point/Sigla)" });
			ListaTipoMovimento.Add(new Tabelle() { Codice = "C", Descrizione = "Sottoconti (Team System)" });
			ListaTracciati = new ObservableCollection<Tabelle>();
			ListaTracciati.Add(new Tabelle() { Codice = "ZENRELOR", Descrizione = "ZENRELOR" });
			ListaTracciati.Add(new Tabelle() { Codice = "TS", Descrizione = "Team-System" });
			ListaTracciati.Add(new Tabelle() { Codice = "BP", Descrizione = "B point" });
			ListaTracciati.Add(new Tabelle() { Codice = "SI", Descrizione = "SIGLA" });
			ListaTipoRicavo = new ObservableCollection<Tabelle>();
			ListaTipoRicavo.Add(new Tabelle() { Codice = "O", Descrizione = "Ospiti" });
			ListaTipoRicavo.Add(new Tabelle() { Codice = "P", Descrizione = "Passanti" });
			ListaTipoPasti = new ObservableCollection<Tabelle>();
			// The "Tutti" entry has a null Codice, so choosing it leaves the meal filter unset
			// rather than matching a code.
			ListaTipoPasti.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
			ListaTipoPasti.Add(new Tabelle() { Codice = "B", Descrizione = "Breakfast" });
			ListaTipoPasti.Add(new Tabelle() { Codice = "L", Descrizione = "Lunch" });
			ListaTipoPasti.Add(new Tabelle() { Codice = "D", Descrizione = "Dinner" });
			ListaStrutture = provider.LeggiStrutture();
			ListaCommesse = provider.CaricaCommesse();
			ListaCantieri = provider.CaricaCantieri();
			ListaCentriCosto = provider.CaricaCentriCosto();
			// Document types are read from table 95, then rebuilt twice: first dropping the "FF"
			// and "PF" codes, then sorted by description for display.
			ListaDocumentiHtl = GestoreTabelle.GetTabelle(95, ValoreNullo.Vuoto);
			ListaDocumentiHtl = new ObservableCollection<Tabelle>(ListaDocumentiHtl.Where(x => x.Codice != "FF" && x.Codice != "PF"));
			ListaDocumentiHtl = new ObservableCollection<Tabelle>(ListaDocumentiHtl.OrderBy(x => x.Descrizione));
			ListaDocumentiMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
			ListaCausaliContabili = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
			ListaCodiciIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
			ListaSettoriAttivita = this.provider.GetSettoriAttivita();
			ElencoServizi = provider.LeggiServizi();
			// Customers and suppliers are filtered by the company's balance-sheet structure,
			// converted to an int by FunzioniNumeriche.ToInt.
			ListaClientiFornitori = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
			ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
			ListaReparti = provider.CaricaReparti();
			ListaQuote = provider.CaricaQuote();
			ListaRisorse = provider.CaricaRisorse();
			ListaCamere = provider.CaricaCamere();
			ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
			ListaGruppiMerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
			ListaTipiIncassi = provider.CaricaTipiIncassi();
			ObviTix = provider.GetObviTix();
			swContabilita = Visibility.Visible;
			if (Varie.controlloattivazionemodulo(3, DateTime.Today) != false)
				swMagazzino = Visibility.Visible;
			else
				swMagazzino = Visibility.Hidden;
			// First() requires at least one structure; with an empty ListaStrutture the
			// constructor throws.
			StrutturaCorrente = ListaStrutture.First();
			swContabilitaMovimenti = swContabilita;
			swMagazzinoMovimenti = swMagazzino;
			if (swContabilita != Visibility.Visible)
				ElencoServizi = new ObservableCollection<Articoli>(ElencoServizi.Where(x => x.htlTipoServizio != "A"));
			// Gives a UNC path, for example server "SRV" and share "DATI" yield
			// \\SRV\DATI\StampeExport.
			PercorsoFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
			EsportaCorrente = new CassaEsporta();
			CassaCorrente = new Cassa();
			swEsci = true;
		}

		/// <summary>
		/// Besides returning the enable state, this sets RaccordoCorrente.IsDuplicate as a side
		/// effect.
		/// </summary>
		private bool AbilitaAggiornaRaccordoCommand()
        {
            bool Abilita = true;
			if (RaccordoCorrente == null || !swButton)
				Abilita = false;
			else
            {
                RaccordoCorrente.IsDuplicate = false;
                // Counts other mappings (different Id) with the same Codice; with codes 1 and 2
                // saved, editing a new mapping to code 2 gives conta 1, so saving is disabled and
                // the mapping is flagged duplicate even if IsValid is true.
                int conta = ListaRaccordi.Where(x => x.Codice == RaccordoCorrente.Codice && x.Id != RaccordoCorrente.Id).Count();
                Abilita = RaccordoCorrente.IsValid;
                if (conta > 0)
                {
                    Abilita = false;
                    RaccordoCorrente.IsDuplicate = true;
                }
                else
                {
                    RaccordoCorrente.IsDuplicate = false;
                }
            }
            return Abilita;
        }

		private bool AbilitaCancellaRaccordoCommand()
		{
			bool Abilita = true;
			// Delete needs a saved mapping: Id 0 means it has not been stored yet.
			if (RaccordoCorrente == null || RaccordoCorrente.Id == 0 || !swButton)
				Abilita = false;
			return Abilita;
		}

		private bool AbilitaDuplicaRaccordoCommand()
		{
			bool Abilita = true;
			if (RaccordoCorrente == null || RaccordoCorrente.Id == 0 || !swButton)
				Abilita = false;
			return Abilita;
		}

		internal void CambioStrutturaRaccordi()
        {
			// ListaReparti acts as a marker that the constructor has loaded the lists; without it
			// no reload happens and RaccordoCorrente is left as it was.
			if (ListaReparti != null)
            {
				ListaRaccordi = provider.LeggiRaccordi(StrutturaCorrente, ListaCausaliContabili);
				foreach (Raccordihotel RHL in ListaRaccordi)
				{
					// For these licence codes a missing or zero warehouse sectional defaults to 1
					// and is saved immediately, before the mapping is completed for display.
					if ((InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "966" || InfoGlobali.LicenzaUso == "188") && RHL.SezionaleMagazzino.IsNullOrZero())
					{
						RHL.SezionaleMagazzino = 1;
						provider.AggiornaRaccordo(RHL);
					}
					CompletamentoRaccordo(RHL);
				}
				// Selects the first mapping, or null when the structure has none.
				RaccordoCorrente = ListaRaccordi.FirstOrDefault();
			}
		}

		/// <summary>
		/// Fills in the display-only codes and descriptions of a mapping and of bridator documents and
		/// movements.
		/// </summary>
		private void CompletamentoRaccordo(Raccordihotel itemr)
		{
			// Same-database mappings store ids, which must be found in the loaded lists (First
			// throws otherwise); the others already carry codes, which are copied as they are.
			if (itemr.swStessoDB == true)
			{
				if (!itemr.IdAppaltoCommessa.IsNullOrZero()) itemr.AppaltoCommessa = ListaCommesse.First(x => x.Id == itemr.IdAppaltoCommessa).Codice;
				if (!itemr.IdCantiere.IsNullOrZero()) itemr.Cantiere = ListaCantieri.First(x => x.Id == itemr.IdCantiere).Codice;
				if (!itemr.IdCentroCosto.IsNullOrZero()) itemr.CentroCosto = ListaCentriCosto.First(x => x.Id == itemr.IdCentroCosto).Codice;
			}
			else
            {
				itemr.AppaltoCommessa = itemr.CodiceAppaltoCommessa;
				itemr.Cantiere = itemr.CodiceCantiere;
				itemr.CentroCosto = itemr.CodiceCentroCosto;
			}
			foreach (Raccordihoteldocumenti itemd in itemr.ListaDocumenti)
            {
				// When the mapping exports to accounting, every document shows the fixed label
				// "TS" instead of the document-type description.
				if (itemr.swEsportaContabilita == true)
					itemd.DescrizioneDocumento = "TS";
				else
					itemd.DescrizioneDocumento = ListaDocumentiHtl.First(x => x.Codice == itemd.CodiceDocumento).Descrizione;
				if (!itemd.IdCausaleContabile.IsNullOrZero())
					itemd.DescrizioneCausale = ListaCausaliContabili.First(x => x.Id == itemd.IdCausaleContabile).Descrizione;
				// With Tracciato "SI" the stored TS causal description replaces the one found from
				// the causal id.
				if (itemr.Tracciato == "SI")
					itemd.DescrizioneCausale = itemd.TSDescrizioneCausale;
			}
			foreach (Raccordihotelmovimenti itemm in itemr.ListaMovimenti)
            {
				CompletaMovimento(itemm);
            }
		}

		private void CompletaMovimento(Raccordihotelmovimenti itemm)
        {
			// ART starts as an empty instance, so the unit-of-measure lookup below runs against it
			// when the movement has no article id.
			Articoli ART = new Articoli();
			if (!itemm.IdArticolo.IsNullOrZero())
			{
				ART = ElencoServizi.FirstOrDefault(x => x.Id == itemm.IdArticolo);
				if (ART != null)
				{
					itemm.CodiceArticolo = ART.Codice;
					itemm.DescrizioneArticolo = ART.Descrizione;
				}
			}
			// Most display fields are cleared first so values from an earlier completion do not
			// survive when an id has been removed.
			itemm.CodiceUM = string.Empty;
			itemm.DescrizioneReparto = string.Empty;
			itemm.CodiceRisorsa = string.Empty;
			itemm.DescrizioneRisorsa = string.Empty;
			itemm.DescrizioneGruppo = string.Empty;
			itemm.DescrizioneTipoIncasso = string.Empty;
			itemm.DescrizioneCodiceIVA = string.Empty;
			itemm.Sottoconto = 0;
			itemm.AppaltoCommessa = string.Empty;
			itemm.Cantiere = string.Empty;
			itemm.CentroCosto = string.Empty;
			itemm.CodiceDeposito = string.Empty;
			itemm.CodiceArticoloAcquisizione = string.Empty;
			if (!itemm.IdUMScarico.IsNullOrZero())
			{
				if (ART != null) itemm.CodiceUM = ART.ListaUnitaMisure.First(x => x.IdUnitaMisure == itemm.IdUMScarico).Codice;
			}
			if (!itemm.IdReparto.IsNullOrZero())
			{
				// An unknown reparto id is tolerated here and leaves the description empty, unlike
				// the other lookups, which use First and expect a match.
				if (ListaReparti.FirstOrDefault(x => x.Id == itemm.IdReparto) != null)
					itemm.DescrizioneReparto = ListaReparti.First(x => x.Id == itemm.IdReparto).Descrizione;
			}
			if (!itemm.IdRisorse.IsNullOrZero())
			{
				itemm.CodiceRisorsa = ListaRisorse.First(x => x.Id == itemm.IdRisorse).Codice;
				itemm.DescrizioneRisorsa = ListaRisorse.First(x => x.Id == itemm.IdRisorse).Descrizione;
			}
			if (!itemm.IdGruppoMerceologico.IsNullOrZero())
				itemm.DescrizioneGruppo = ListaGruppiMerceologici.First(x => x.Id == itemm.IdGruppoMerceologico).Descrizione;
			if (!itemm.IdTipoIncasso.IsNullOrZero())
				itemm.DescrizioneTipoIncasso = ListaTipiIncassi.First(x => x.Id == itemm.IdTipoIncasso).Descrizione;
			if (!itemm.IdSottoconto.IsNullOrZero())
			{
				itemm.Sottoconto = ListaSottoconti.First(x => x.Id == itemm.IdSottoconto).Codice;
				itemm.DescrizioneSottoconto = ListaSottoconti.First(x => x.Id == itemm.IdSottoconto).Descrizione;
			}
			if (!itemm.IdAppaltoCommessa.IsNullOrZero())
				itemm.AppaltoCommessa = ListaCommesse.First(x => x.Id == itemm.IdAppaltoCommessa).Codice;
			if (!itemm.IdCantiere.IsNullOrZero())
				itemm.Cantiere = ListaCantieri.First(x => x.Id == itemm.IdCantiere).Codice;
			if (!itemm.IdCentroCosto.IsNullOrZero())
				itemm.CentroCosto = ListaCentriCosto.First(x => x.Id == itemm.IdCentroCosto).Codice;
			if (!itemm.IdDepositoScarico.IsNullOrZero())
				itemm.CodiceDeposito = ListaDepositi.First(x => x.Id == itemm.IdDepositoScarico).Codice;
			// These code-based values are applied after the id-based lookups, so a stored code
			// overrides the value derived from an id.
			if (!string.IsNullOrEmpty(itemm.CodiceUMScarico))
				itemm.CodiceUM = itemm.CodiceUMScarico;
			// The sub-account code is taken from CodiceSottoconto only when no IdSottoconto is
			// set; otherwise the id lookup above wins.
			if (!itemm.CodiceSottoconto.IsNullOrZero() && itemm.IdSottoconto.IsNullOrZero())
				itemm.Sottoconto = itemm.CodiceSottoconto.Value;
			if (!string.IsNullOrEmpty(itemm.CodiceAppaltoCommessa))
				itemm.AppaltoCommessa = itemm.CodiceAppaltoCommessa;
			if (!string.IsNullOrEmpty(itemm.CodiceCantiere))
				itemm.Cantiere = itemm.CodiceCantiere;
			if (!string.IsNullOrEmpty(itemm.CodiceCentroCosto))
				itemm.CentroCosto = itemm.CodiceCentroCosto;
			if (!string.IsNullOrEmpty(itemm.CodiceDepositoScarico))
				itemm.CodiceDeposito = itemm.CodiceDepositoScarico;
			if (!string.IsNullOrEmpty(itemm.ArticoloAcquisizione))
				itemm.CodiceArticoloAcquisizione = itemm.ArticoloAcquisizione;
			// An article id for acquisition overrides any stored ArticoloAcquisizione code because
			// it is checked last.
			if (!itemm.IdArticoloAcquisizione.IsNullOrZero())
				itemm.CodiceArticoloAcquisizione = ElencoServizi.First(x => x.Id == itemm.IdArticoloAcquisizione).Codice;
			if (!string.IsNullOrEmpty(itemm.CodiceIva))
				itemm.DescrizioneCodiceIVA = ListaCodiciIva.First(x => x.Codice == itemm.CodiceIva).Descrizione;
		}

		internal void NuovoRaccordo()
		{
			RaccordoCorrente = new Raccordihotel();
			RaccordoCorrente.ListaDocumenti = new ObservableCollection<Raccordihoteldocumenti>();
			RaccordoCorrente.ListaMovimenti = new ObservableCollection<Raccordihotelmovimenti>();
			RaccordoCorrente.IdStrutturaRicettiva = StrutturaCorrente.Id;
			// The new code is one more than the highest existing code: codes 1, 3, 7 give 8, and
			// an empty list gives 1.
			if (ListaRaccordi.Count() == 0)
				RaccordoCorrente.Codice = 1;
			else
				RaccordoCorrente.Codice = ListaRaccordi.OrderBy(x => x.Codice).Last().Codice + 1;
			RaccordoCorrente.swStessoDB = true;
			// The mapping is added to the list before it is saved, with Id 0, which keeps delete
			// and duplicate disabled until it has an Id.
			ListaRaccordi.Add(RaccordoCorrente);
			RichiamoAcquisizioneRaccordo();
            UCAFORR.txtCodice.Focus();
        }

		internal void ModificaRaccordo(Raccordihotel rh)
		{
			RaccordoCorrente = new Raccordihotel();
			RaccordoCorrente = rh;
			RichiamoAcquisizioneRaccordo();
            UCAFORR.txtCodice.Focus();
        }

        internal void UCCommessa(bool swBD)
        {
            // Both grids are emptied first so only one pair of editors is ever hosted, whichever
            // branch runs.
            UCAFORR.grdCommessa.Children.Clear();
            UCAFORR.grdSottoconti.Children.Clear();
            // swBD true adds the id-based editors for the commessa and sub-account; false adds the
            // code-based ones.
            if (swBD)
            {
                UCAcquisizioneFrontOfficeIdCommessa aa = new UCAcquisizioneFrontOfficeIdCommessa(this);
                UCAFORR.grdCommessa.Children.Add(aa);
                UCAcquisizioneFrontOfficeIdSottoconti uc = new UCAcquisizioneFrontOfficeIdSottoconti(this);
                UCAFORR.grdSottoconti.Children.Add(uc);
                // Same-database mappings are forced to the ZENRELOR layout, and the Team System receipt
                // causal is cleared.
                RaccordoCorrente.Tracciato = "ZENRELOR";
                swTeamSystem = Visibility.Hidden;
                swDatiTeamSystem = Visibility.Hidden;
                RaccordoCorrente.TSCausaleIncasso = null;
                RaccordoCorrente.TSDescrizioneIncasso = null;
            }
            else
            {
                UCAcquisizioneFrontOfficeCommessa aa = new UCAcquisizioneFrontOfficeCommessa(this);
                UCAFORR.grdCommessa.Children.Add(aa);
                UCAcquisizioneFrontOfficeSottoconti uc = new UCAcquisizioneFrontOfficeSottoconti(this);
                UCAFORR.grdSottoconti.Children.Add(uc);
                // In the other mode the layout choice is shown, and UCTS runs only when a mapping
                // is selected.
                swTeamSystem = Visibility.Visible;
                if (RaccordoCorrente != null)
                    UCTS();
            }
        }
	}
}
