/*
 * Drives a hotel cash-desk document: the constructor loads structures, payment types, document
 * types, clients, VAT codes and departments through the provider, then fills the registry lists on
 * a separate thread. The current document's payment lines (incassi) and open items (sospesi) are
 * edited in pairs: a New or Modifica method sets the item being edited and opens its editor flag,
 * then an Aggiorna or Cancella method closes the editor and calls AggiornaContante.
 * AggiornaContante rebuilds the automatic lines (split payment, bonus, open item, cash) so that
 * the cash line takes up whatever ResiduoContante leaves. The state shared by these methods is
 * CassaCorrente, CassaIncassiCorrente, SospesoCorrente and TipoIncassoContanti.
 */
using Controlli;
using CassaHotel.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using LibreriaHotel;
using CassaHotel.Model;
using GestionePointOfSale.VVModel;
using Libreria.GestioneTabelle;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using GestioneAnagrafica.DataAccess;
using System.Data.SqlTypes;
using LibreriaAlbergo.DataAccess;
using FatturazioneElettronica;
using FatturazioneElettronica.GestioneFE;
using LibreriaModelStampe;
using LibreriaAlbergo.VM;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : System.ComponentModel.INotifyPropertyChanged
	{

		#region PROPRIETA'
        /// <summary>
        /// The setter stores the value in annofd and raises PropertyChanged, so bound controls
        /// refresh; null is accepted.
        /// </summary>
        public int? AnnoFD {
            get {
               return annofd;
            }
            set {
                annofd = value;
                OnPropertyChanged("AnnoFD");
            }
        }


        public int? MeseFD {
            get {
                return mesefd;
            }
            set {
                mesefd = value;
                OnPropertyChanged("MeseFD");
            }
        }


        /// <summary>
        /// This is an auto-property without OnPropertyChanged, so bindings are not told when code
        /// changes it.
        /// </summary>
        public bool swRistampa { get; set; } 
        bool swattivazionebavel = false;
        #endregion
#region COSTRUTTORE
        /// <summary>
        /// The provider must be assigned first, because every later list is loaded through it.
        /// </summary>
        public CassaHotelVVM(CassaHotelProvider provider)
		{
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
			ListaStrutture = this.provider.CaricaStrutture();
			
			// The first structure is the default, so CaricaStrutture must return at least one
			// element.
			StrutturaFiltro = ListaStrutture[0];
            // The current structure replaces the default only when its id is non-zero and is
            // present in the loaded list.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);

            ListaTipiIncassoCompleta = this.provider.CaricaTipiIncasso();
            // The cash type is the first payment type flagged swContanti, and it is null when none
            // is flagged.
            TipoIncassoContanti = ListaTipiIncassoCompleta.FirstOrDefault(x => x.swContanti.GetValueOrDefault());

            DataFiltro = DatiGeneraliHotel.DataLavoro;
            ListaTipiDocumentoNuovi = GestoreTabelle.GetTabelle(95);
            // Table 95 is the base; First throws if it has no "CP" entry.
            ListaTipiDocumentoNuovi.Remove(ListaTipiDocumentoNuovi.First(x => x.Codice == "CP"));
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "FD", Descrizione = "FATTURAZIONE DIFFERITA" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "SF", Descrizione = "SEGUE FATTURA" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "NP", Descrizione = "FATTURAZIONE NON PAGATO" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "EV", Descrizione = "EVENTO" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "ES", Descrizione = "EVENTO SEGUE FATTURA" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "AF", Descrizione = "AUTOFATTURA (REVERSE CHARGE)" });
            ListaTipiDocumentoNuovi.Add(new Tabelle() { Codice = "NR", Descrizione = "NOTA DI CREDITO (REVERSE CHARGE)" });
            // After the extra codes are appended, the list is replaced by a new collection sorted
            // by description.
            ListaTipiDocumentoNuovi = new ObservableCollection<Tabelle>(ListaTipiDocumentoNuovi.OrderBy(o => o.Descrizione));
            ListaTipiRicevute = new ObservableCollection<Tabelle>();
            // The receipt types are picked from the merged list; First throws if "RF" or "FT" is
            // missing.
            ListaTipiRicevute.Add(ListaTipiDocumentoNuovi.First(x => x.Codice == "RF"));
            ListaTipiRicevute.Add(ListaTipiDocumentoNuovi.First(x => x.Codice == "FT"));
            // This list is a separate load ordered by code, without the removal and additions made
            // above.
            ListaTipiDocumento = GestoreTabelle.GetTabelle(95, OrdineTabelle.Codice);

            ListaClifor = this.provider.GetCliforHotel();
            ListaCliforCompleta = this.provider.GetClifor();
			ListaCodiciIva = this.provider.CaricaCodiciIva();
            TipoIncassoSplitPayment = this.provider.GetTipoIncassoSplitPayment();
            TipoIncassoBonusVacanza = this.provider.GetTipoIncassoBonusVacanza();


			// Without a cash type only a warning is shown; otherwise the selectable types exclude
			// cash, because the cash line is built by AggiornaContante from the residual.
			if (TipoIncassoContanti == null)
				MessageBox.Show("Manca tipo di incasso contanti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
			else
				ListaTipiIncasso = new ObservableCollection<Tipiincassi>(ListaTipiIncassoCompleta.Where(x => !x.swContanti.GetValueOrDefault()));
			ListaRepartiCompleta = this.provider.CaricaReparti();


            // The empty first entry lets the user choose no section.
            ListaSezioniFE = new ObservableCollection<Tabelle>();
            ListaSezioniFE.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "OA", Descrizione = "Ordine acquisto" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "CO", Descrizione = "Dati contratto" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "CV", Descrizione = "Dati convenzione" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "RI", Descrizione = "Dati ricezione" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "FC", Descrizione = "Fatture collegate" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "BO", Descrizione = "Dati DDT" });
            
            ListaTipoInvio = new ObservableCollection<Tabelle>();
            ListaTipoInvio.Add(new Tabelle() { Codice = "T", Descrizione = "Test" });
            ListaTipoInvio.Add(new Tabelle() { Codice = "D", Descrizione = "Definitivo" });

            // The flag is only ever set to true here, never reset.
            if (Varie.controlloattivazionemodulo(58, DatiGeneraliHotel.DataLavoro) == true)
                swAttivazioneJalvelor = true;

            // Registry loading runs off the UI thread; callers should check swCaricamentoTerminato
            // before using ListaAnagrafica. A Thread created this way is a foreground thread.
            Thread bw = new Thread(new ThreadStart(bw_DoWork));
            bw.Start();
        }

        private void bw_DoWork()
		{
            ListaAnagraficaTutte = GestioneAnagraficaProvider.GetAnagrafiche(false);
            // ListaAnagrafica keeps only natural persons from the full registry list.
            ListaAnagrafica = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>(ListaAnagraficaTutte.Where(x => x.PersonaFisica));
            swCaricamentoTerminato = true;
        }	
        #endregion
#region METODI
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Filter predicate: a document passes when it matches every filter that is set, and a
        /// zero, null or empty filter accepts anything. Sezionale 9 is hidden unless
        /// LivelloVisibilita is 9.
        /// </summary>
        bool ListaCassaFiltro(object item)
        {
            Cassa oggetto = (Cassa)item;
            if (oggetto == null) return false;
            if (SezionaleFiltro.IsNullOrZero() == false && oggetto.Sezionale != SezionaleFiltro) return false;
            if (CassaFiltro.IsNullOrZero() == false && oggetto.NumeroCassa != CassaFiltro) return false;
            if (TipoDocumentoFiltro != null && string.IsNullOrEmpty(TipoDocumentoFiltro.Codice) == false && oggetto.TipoDocumento != TipoDocumentoFiltro.Codice) return false;
            if (InfoGlobali.LivelloVisibilita != 9 && oggetto.Sezionale == 9) return false;
            return true;
        }

		internal void NuovoIncasso()
		{
			// The new payment line is prefilled with the current residual, so confirming it
			// unchanged settles the rest of the document.
			CassaIncassiCorrente = new Cassaincassi();
			CassaIncassiCorrente.Valore = ResiduoContante();
            swAbilitaIncasso = true;
		}

		internal void CancellaIncasso()
		{
			// The line is removed only if it was already added; an unsaved new line is simply
			// dropped.
			if (CassaCorrente.ListaIncassi.IndexOf(CassaIncassiCorrente) != -1)
				CassaCorrente.ListaIncassi.Remove(CassaIncassiCorrente);

			swAbilitaIncasso = false;
			AggiornaContante();
			CassaIncassiCorrente = null;
		}

		internal void AggiornaIncasso()
		{
			// With no type or a zero value nothing happens, and the editor stays open.
			if (CassaIncassiCorrente == null || CassaIncassiCorrente.TipoIncasso == null || CassaIncassiCorrente.Valore == 0)
				return;
			// An edited existing line is the same reference already in the list, so it is added
			// only when new.
			if (CassaCorrente.ListaIncassi.IndexOf(CassaIncassiCorrente) == -1)
				CassaCorrente.ListaIncassi.Add(CassaIncassiCorrente);
			swAbilitaIncasso = false;
			AggiornaContante();
			CassaIncassiCorrente = null;
		}

        /// <summary>
        /// True only when the document's client is in ListaClifor, the holder is that client's
        /// anagrafica, and the client has swSplitPayment set.
        /// </summary>
        internal bool swSplitPayment()
        {
            bool swSplit = false;
            if (CassaCorrente.IdCliente != null)
            {
                Clifor clifor = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                if (clifor != null && CassaCorrente.IdAnagraficaIntestatario == clifor.IdAnagrafica && clifor.swSplitPayment.GetValueOrDefault()) swSplit = true;
            }
            return swSplit;
        }
		internal void AggiornaContante()
		{
			// Lines without a payment type are dropped by building a new collection.
			CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>(CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso != null));
			// Any existing cash line is removed, because it is rebuilt at the end from the
			// residual.
			Cassaincassi cassaincassicont = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoContanti.Id);
			if (cassaincassicont != null)
				CassaCorrente.ListaIncassi.Remove(cassaincassicont);
            // Under split payment, PreparaDocumento runs, then every payment line and open item is
            // cleared, so manual entries are replaced by the automatic ones below.
            if (swSplitPayment() == true)
            {
                PreparaDocumento();
                CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
                // Sum over nullable decimals skips nulls and returns 0 for an empty list.
                decimal? ImportoIva = CassaCorrente.ListaIva.Sum(x => x.Imposta);
                if (ImportoIva != null)
                {
                    if (CassaCorrente.Note == null)
                        CassaCorrente.Note = string.Empty;
                    // The legal note is appended only once, detected by "payment" or "scissione"
                    // in the lower-cased note.
                    if (CassaCorrente.Note.ToLower().Contains("payment") == false && CassaCorrente.Note.ToLower().Contains("scissione") == false)
                    {
                        // The licence code and the holder's name choose between two fixed note
                        // texts.
                        if (InfoGlobali.LicenzaUso == "658")
                        {
                            if (CassaCorrente.Intestatario.RagionprineVane.Contains("RAI"))
                                CassaCorrente.Note += "SCISSIONE DEI PAGAMENTI AI SENSI DELL'ART. 1 DEL D.L. 50/2017";
                            else
                                CassaCorrente.Note += "SCISSIONE DEI PAGAMENTI ART.17-TER DPR 633/1972";
                        }
                        else
                        {
                            CassaCorrente.Note += "SPLIT PAYMENT - SCISSIONE PAGAMENTI"; 
                        }
                    }
                    // The split-payment line carries the total VAT; for example, a taxable 100
                    // with VAT 22 gives a line of 22.
                    Cassaincassi cassaincassi = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoSplitPayment.Id);
                    if (cassaincassi != null)
                        CassaCorrente.ListaIncassi.Remove(cassaincassi);
                    cassaincassi = new Cassaincassi();
                    cassaincassi.TipoIncasso = TipoIncassoSplitPayment;
                    cassaincassi.Valore = ImportoIva.Value;
                    CassaCorrente.ListaIncassi.Add(cassaincassi);
                }
                // Taxable total minus deposit; for example, a taxable 100 with a deposit of 30
                // gives 70.
                decimal? ImportoIvato = CassaCorrente.ListaIva.Sum(x => x.Imponibile);
                ImportoIvato = ImportoIvato.SottraiValore(CassaCorrente.CaparraDeposito);
                if (ImportoIvato.IsNullOrZero() == false)
                {
                    Clifor clifor = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                    // For a document other than a credit note, with no non-cash payment line
                    // besides split payment and no default payment type on the client, the amount
                    // becomes an open item. This step reads clifor, so the client must be in
                    // ListaClifor.
                    if (CassaCorrente.TipoDocumento != "NC" && CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti.GetValueOrDefault() == false && x.TipoIncasso.Id != TipoIncassoSplitPayment.Id) == null && clifor.htlIdTipiIncassi == null)
                    {
                        SospesoCorrente = CassaCorrente.ListaSospesi.FirstOrDefault();
                        if (SospesoCorrente == null)
                        {
                            SospesoCorrente = new Partite();
                            // The open item goes to the deferred-account agency when one is
                            // current, otherwise to the document's client.
                            if (ContiDifferitiCorrente != null)
                                SospesoCorrente.Clifor = ContiDifferitiCorrente.Agenzia;
                            else
                                SospesoCorrente.Clifor = ListaClifor.FirstOrDefault(z => z.Id == CassaCorrente.IdCliente);
                            SospesoCorrente.DataDocumento = CassaCorrente.DataDocumento;
                            CassaCorrente.ListaSospesi.Add(SospesoCorrente);
                        }
                        SospesoCorrente.Importo = ImportoIvato.Value;
                    }
                    // When the client has a default payment type, that type receives a line with
                    // the taxable amount, created if absent.
                    if (CassaCorrente.TipoDocumento != "NC" && clifor.htlIdTipiIncassi != null && ImportoIvato.IsNullOrZero() == false)
                    {
                        Cassaincassi cassaincassi = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == clifor.htlIdTipiIncassi);
                        if (cassaincassi == null)
                        {
                            cassaincassi = new Cassaincassi() { TipoIncasso = ListaTipiIncassoCompleta.First(x => x.Id == clifor.htlIdTipiIncassi), IdTipoIncasso = clifor.htlIdTipiIncassi.Value };
                            CassaCorrente.ListaIncassi.Add(cassaincassi);
                        }
                        cassaincassi.Valore = ImportoIvato.ToDecimal();
                    }
                }
            }
            // A bonus amount replaces any existing bonus line with one for ImportoBonus.
            if (CassaCorrente.ImportoBonus.IsNullOrZero() == false)
            {
                PreparaDocumento();
                Cassaincassi cassaincassibonus = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoBonusVacanza.Id);
                if (cassaincassibonus != null)
                    CassaCorrente.ListaIncassi.Remove(cassaincassibonus);
                cassaincassibonus = new Cassaincassi();
                cassaincassibonus.TipoIncasso = TipoIncassoBonusVacanza;
                cassaincassibonus.Valore = CassaCorrente.ImportoBonus.Value;
                CassaCorrente.ListaIncassi.Add(cassaincassibonus);
            }
            decimal residuo = ResiduoContante();
            if (residuo != 0)
            {
                // When there is exactly one open item, no payment lines, and that item was not
                // entered by hand, the residual is added to the open item. For example, a net of
                // 100 with an automatic open item of 80 gives a residual of 20, the item becomes
                // 100 and the residual is recomputed as 0.
                if (CassaCorrente.ListaSospesi.Count() == 1 &&
                    CassaCorrente.ListaIncassi.Count() == 0 && CassaCorrente.ListaSospesi.First().swInputSospeso == false)
                {
                    SospesoCorrente = CassaCorrente.ListaSospesi.First();
                    SospesoCorrente.Importo += residuo;
                    residuo = ResiduoContante();
                }
                else
                {
                    // Otherwise the residual, which may be negative, goes to a freshly built cash
                    // line.
                    cassaincassicont = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.IdTipoIncasso == TipoIncassoContanti.Id);
                    if (cassaincassicont != null)
                        CassaCorrente.ListaIncassi.Remove(cassaincassicont);
                    cassaincassicont = new Cassaincassi();
                    cassaincassicont.TipoIncasso = TipoIncassoContanti;
                    // Under split payment, this line uses the client's default payment type
                    // instead of cash when one is set.
                    if (swSplitPayment() == true)
                    {
                        Clifor clifor = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                        if (clifor.htlIdTipiIncassi != null)
                            cassaincassicont.TipoIncasso = ListaTipiIncassoCompleta.FirstOrDefault(x => x.Id == clifor.htlIdTipiIncassi);
                    }
                    cassaincassicont.Valore = residuo;
                    CassaCorrente.ListaIncassi.Add(cassaincassicont);
                }
            }
            // A negative residual, meaning payments exceed the amount due while the total minus
            // deposit is positive, only shows an error; the lines are left as built.
            if (residuo < 0 && CassaCorrente.TotaleDocumento.ToDecimal() - CassaCorrente.CaparraDeposito.ToDecimal() > 0)
            {
                MessageBox.Show("ATTENZIONE! Incassi errati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
        }

		internal void ModificaIncasso(Cassaincassi cassaincassi)
		{
			// The line is edited in place, because it is the same reference held in ListaIncassi.
			CassaIncassiCorrente = cassaincassi;
			swAbilitaIncasso = true;
		}

		/// <summary>
		/// Amount still to be covered by cash: the total minus discount, advance, deposit, cash
		/// discount, unpaid amount, non-cash payment lines and open items, and also minus NC usages
		/// for credit notes. For example, a total of 200 with a discount of 10, an advance of 50
		/// and a card payment of 100 leaves 40.
		/// </summary>
		internal decimal ResiduoContante()
		{
			decimal valore;
			valore = 0;

			if (CassaCorrente.TotaleComplessivo.HasValue)
				valore = CassaCorrente.TotaleComplessivo.Value;
			if (CassaCorrente.Sconto.HasValue)
				valore -= CassaCorrente.Sconto.Value;
			if (CassaCorrente.Acconto.HasValue)
				valore -= CassaCorrente.Acconto.Value;
			if (CassaCorrente.CaparraDeposito.HasValue)
				valore -= CassaCorrente.CaparraDeposito.Value;
            if (CassaCorrente.ScontoCassa.HasValue)
                valore -= CassaCorrente.ScontoCassa.Value;
            if (CassaCorrente.CorrispettivoNonPagato.HasValue)
                valore -= CassaCorrente.CorrispettivoNonPagato.Value;
            // Cash lines are excluded here, so the result is what cash must cover;
            // AggiornaContante removes lines without a type before this runs.
            valore -= CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso.Id != TipoIncassoContanti.Id).Select(s => s.Valore).Sum();
            valore -= CassaCorrente.ListaSospesi.Select(s => s.Importo).Sum();
            if(CassaCorrente.TipoDocumento == "NC")
                valore -= ListaSospesiNC.Select(s => s.Utilizzo).Sum();
            return valore;
		}

		internal void NuovoSospeso()
		{
            // Deferred documents get no manual open item.
            if (CassaCorrente.swDifferito == true)
                return;
            // For an "RF" document the user must confirm, and No is the default button.
            if (CassaCorrente.TipoDocumento == "RF")
            {
                if (MessageBox.Show("ATTENZIONE! Tipo documento incompatibile con sospeso! Vuoi proseguire?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
			SospesoCorrente = new Partite();
			// The new open item is prefilled with the residual and with the document's client when
			// there is one.
			SospesoCorrente.Importo = ResiduoContante();
			if (CassaCorrente.IdCliente.HasValue)
				SospesoCorrente.Clifor = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
			swAbilitaSospeso = true;

		}

		internal void CancellaSospeso()
		{
			// The open item is removed only if it was already added; otherwise it is just
			// discarded.
			if (CassaCorrente.ListaSospesi.IndexOf(SospesoCorrente) != -1)
				CassaCorrente.ListaSospesi.Remove(SospesoCorrente);
			swAbilitaSospeso = false;
			AggiornaContante();
			SospesoCorrente = null;
		}

		internal void AggiornaSospeso()
		{
			// An open item needs a client and a non-zero amount, otherwise the editor stays open.
			if (SospesoCorrente == null || SospesoCorrente.Clifor == null || SospesoCorrente.Importo == 0)
				return;
			if (CassaCorrente.ListaSospesi.IndexOf(SospesoCorrente) == -1)
				CassaCorrente.ListaSospesi.Add(SospesoCorrente);
			swAbilitaSospeso = false;
			// swInputSospeso marks an amount that differs from NettoAPagare, which stops
			// AggiornaContante from topping it up automatically.
			SospesoCorrente.swInputSospeso = false;
			if (SospesoCorrente.Importo != CassaCorrente.NettoAPagare.GetValueOrDefault())
				SospesoCorrente.swInputSospeso = true;
			AggiornaContante();
			SospesoCorrente = null;
		}

		internal void ModificaSospeso(Partite sospeso)
		{
			// The open item is edited in place, because it is the same reference held in
			// ListaSospesi.
			SospesoCorrente = sospeso;
			swAbilitaSospeso = true;
		}

        #endregion
    }
}
