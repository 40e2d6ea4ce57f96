/*
 * Turns the deferred bills that the user selected for an agency into one new invoice draft in
 * CassaCorrente, then opens the page for editing it. The agency's deferred-invoicing lock is
 * checked first and taken before anything is built. The first selected bill is cloned as the
 * header and then reset. Each selected bill adds reference lines, its own body lines and its
 * advances, and also adds to the guest, tax, advance and discount totals. After the totals, the
 * method fills in the advance residuals, bank notes, a payment or open item, and optional
 * e-invoicing fields, in that order.
 */
namespace CassaHotel.VVModel;

using CassaHotel.DataAccess;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Libreria;
using System;
using System.Text.Json;
using System.Windows;
using CassaHotel.Model;
using System.Linq;
using LibreriaStampe.Stampa;
using GestioneAnagrafica.DataAccess;

public partial class CassaHotelVVM : INotifyPropertyChanged
{
  internal void ConfermaSelezioneFD()
  {
    // A lock held by another terminal shows its owner's details, while a lock held by this
    // terminal gets a fixed message. In both cases the method returns before any state changes or
    // a new lock is taken.
    StatoLock LockStatus = Lock.IsLocked("FatturazioneDifferita", ContiDifferitiCorrente.Agenzia.Id);
    if (LockStatus == StatoLock.IsLock || LockStatus == StatoLock.IsLockLocale)
    {
      if (LockStatus == StatoLock.IsLock)
        System.Windows.MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio);          
      else
        System.Windows.MessageBox.Show("Fatturazione bloccata da questo terminale!", InfoGlobali.TitoloMessaggio);  
      return;
    }
    swTipoDocumentoModificabile = true;    
    // The lock is keyed on the agency id, so two terminals cannot build a deferred invoice for the
    // same agency at once. Nothing in this method releases it.
    Lock.LockTable("FatturazioneDifferita", ContiDifferitiCorrente.Agenzia.Id);
    ObservableCollection<ContoDifferito> ListaContiDifferiti = new ObservableCollection<ContoDifferito>(ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione == true));
    // At least one bill must be selected, because indexing the first element of an empty list
    // throws. The clone supplies the header fields (dates, room, intestazione) that the code below
    // does not reset.
    CassaCorrente = ListaContiDifferiti[0].Conto.Clone() as Cassa;
    CassaCorrente.Id = 0;
    CassaCorrente.IdCliente = ContiDifferitiCorrente.Agenzia.Id;
    CassaCorrente.IdAnagraficaIntestatario = ContiDifferitiCorrente.Agenzia.IdAnagrafica;
    CassaCorrente.Intestatario = ContiDifferitiCorrente.Agenzia.Anagrafica;
    CassaCorrente.TipoDocumento = "FT";
    if (ContiDifferitiCorrente.Agenzia.htlswDocumentoRF == true)
      CassaCorrente.TipoDocumento = "RF";
    CassaCorrente.DataDocumento = DatiGeneraliHotel.DataLavoro;
    CassaCorrente.NumeroDocumento = 0;
    CassaCorrente.Sezionale = 1;
    // The split-payment section replaces section 1 only when one is configured, meaning non-null
    // and non-zero.
    if (swSplitPayment() && !DatiGeneraliHotel.SezionaleSplitPayment.IsNullOrZero())
      CassaCorrente.Sezionale = DatiGeneraliHotel.SezionaleSplitPayment.Value;
    CassaCorrente.NumeroFiscale = string.Empty;
    CassaCorrente.NumeroScontrino = null;
    CassaCorrente.NumeroChiusuraRegCassa = null;
    CassaCorrente.MatricolaRegCassa = null;
    CassaCorrente.TipoFatturazione = "D";
    CassaCorrente.TipoCalcolo = "D";
    CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
    CassaCorrente.Acconto = null;
    CassaCorrente.NumeroOspiti = null;
    CassaCorrente.NumeroGratuita = null;
    CassaCorrente.TassaSoggiorno = null;
    CassaCorrente.Sconto = null;
    // With several bills the room no longer identifies a single stay, so it is cleared. With one
    // bill the cloned room stays.
    if (ListaContiDifferiti.Count() > 1)
      CassaCorrente.Camera = null;
    CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
    CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
    CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
    CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
    CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
    // ListaDettaglio was replaced just above, so this list starts empty. It then collects the
    // summary lines built in the detail loop below.
    ListaDettagliPrecedenti = new ObservableCollection<Cassadettaglio>(CassaCorrente.ListaDettaglio.Where(x => x.IdServizi.HasValue));
    short? Ordine = 0;
    Cassadettaglio x2;
    // The header line is added only when both agency codes are present, and it takes order number
    // 1. Without it, the first reference line takes 1.
    if (!string.IsNullOrEmpty(ContiDifferitiCorrente.Agenzia.htlAccomodationCode) && 
        !string.IsNullOrEmpty(ContiDifferitiCorrente.Agenzia.htlSapVendorNumber))
    {
      Ordine = (short?)(Ordine + 1);
      x2 = new Cassadettaglio();
      x2.Ordine = Ordine;
      x2.Descrizione = "Accomodation Code: " + ContiDifferitiCorrente.Agenzia.htlAccomodationCode + 
                       "   Sap Vendor Number: " + ContiDifferitiCorrente.Agenzia.htlSapVendorNumber;
      CassaCorrente.ListaDettaglio.Add(x2);
    }
    foreach (ContoDifferito x1 in ListaContiDifferiti)
    {
      // The totals were set to null above and are accumulated across the bills. Only the first
      // bill's header values are reused.
      CassaCorrente.Acconto = CassaCorrente.Acconto.AggiungiValore(x1.Conto.Acconto);
      CassaCorrente.TassaSoggiorno = CassaCorrente.TassaSoggiorno.AggiungiValore(x1.Conto.TassaSoggiorno);
      CassaCorrente.NumeroOspiti = (short?)FunzioniNumeriche.AggiungiValore(CassaCorrente.NumeroOspiti, x1.Conto.NumeroOspiti);
      CassaCorrente.NumeroGratuita = (byte?)FunzioniNumeriche.AggiungiValore(CassaCorrente.NumeroGratuita, x1.Conto.NumeroGratuita);
      // The arrival date is narrowed to the earliest one across bills, starting from the first
      // bill's cloned value. A comparison against a null CassaCorrente.DataArrivo is false, so a
      // null start is never replaced.
      if (!x1.Conto.DataArrivo.IsNullOrZero())
        if (x1.Conto.DataArrivo < CassaCorrente.DataArrivo)
          CassaCorrente.DataArrivo = x1.Conto.DataArrivo;
      if (!x1.Conto.DataPartenza.IsNullOrZero())
        if (x1.Conto.DataPartenza > CassaCorrente.DataPartenza)
          CassaCorrente.DataPartenza = x1.Conto.DataPartenza;
      x2 = new Cassadettaglio();
      Ordine = (short?)(Ordine + 1);
      x2.Ordine = Ordine;
      x2.Tipo = "R";
      string NumeroFiscale = x1.Conto.NumeroFiscale;
      // The fallback reference is the document number, a slash, and then the suffix or the
      // section. For example, document 45 in section 1 gives "45/1", and with suffix "A" it gives
      // "45/A". It is used unless licence "121" applies, or the bill has a fiscal number and
      // swNumeroFiscale is true.
      if (InfoGlobali.LicenzaUso != "121" && (string.IsNullOrEmpty(NumeroFiscale) || DatiGeneraliHotel.swNumeroFiscale == null || DatiGeneraliHotel.swNumeroFiscale == false))
      {
        NumeroFiscale = x1.Conto.NumeroDocumento.ToString() + "/";
        if (string.IsNullOrEmpty(StrutturaFiltro.SuffissoRicevute))
          NumeroFiscale += x1.Conto.Sezionale.ToString("0");
        else
          NumeroFiscale += StrutturaFiltro.SuffissoRicevute;
      }        
      // A bill paid with a till receipt is cited by bridator fiscal number, whatever was built above.
      if (!x1.Conto.NumeroScontrino.IsNullOrZero())
        x2.Descrizione = "Rif. scontrino " + x1.Conto.NumeroFiscale + " del " + x1.Conto.DataDocumento.ToShortDateString();
      else
        x2.Descrizione = "Rif. r.f. nr. " + NumeroFiscale + " del " + x1.Conto.DataDocumento.ToShortDateString();
      // The bill's intestazione is appended unless swEscludiNomiReferenti is set.
      if (!string.IsNullOrEmpty(x1.Conto.Intestazione) && !swEscludiNomiReferenti)
        x2.Descrizione += " " + x1.Conto.Intestazione;
      x2.IdCassaDifferita = x1.Conto.Id;
      CassaCorrente.ListaDettaglio.Add(x2);
      // A second descriptive line is added when the bill has an arrival date, a departure date or
      // a voucher. If only the departure is set, the text starts from null and so begins with "
      // Partenza".
      if (!(x1.Conto.DataArrivo.IsNullOrZero() && x1.Conto.DataPartenza.IsNullOrZero()) || !string.IsNullOrEmpty(x1.Conto.Voucher))
      {
        x2 = new Cassadettaglio();
        Ordine = (short?)(Ordine + 1);
        x2.Ordine = Ordine;
        if (!x1.Conto.DataArrivo.IsNullOrZero())
          x2.Descrizione = "Arrivo " + x1.Conto.DataArrivo.Value.ToShortDateString();
        if (!x1.Conto.DataPartenza.IsNullOrZero())
          x2.Descrizione += " Partenza " + x1.Conto.DataPartenza.Value.ToShortDateString();
        if (!string.IsNullOrEmpty(x1.Conto.Voucher))
          x2.Descrizione += " Bkg ref." + x1.Conto.Voucher.CaratteriSpeciali();
        CassaCorrente.ListaDettaglio.Add(x2);
      }
      // Lines of type "A" are moved into ListaAcconti by a property copy and do not appear in the
      // body. All other lines are cloned with the next order number, so the sequence continues
      // across bills.
      foreach(Cassadettaglio Dettaglio in x1.Conto.ListaDettaglio)
        if (Dettaglio.Tipo == "A")
        {
          Cassaacconti accontoDettaglio = new Cassaacconti();
          GestioneDB.CopiaProprieta(Dettaglio, accontoDettaglio);
          CassaCorrente.ListaAcconti.Add(accontoDettaglio);
        }
        else
        {
          Ordine = (short?)(Ordine + 1);
          Cassadettaglio dettagliocorpo = Dettaglio.Clone() as Cassadettaglio;
          dettagliocorpo.Ordine = Ordine;
          CassaCorrente.ListaDettaglio.Add(dettagliocorpo);
          // Only lines with both a service id and a unit price feed the per-service summary.
          if (dettagliocorpo.IdServizi != null && dettagliocorpo.ValoreUnitario != null)
          {
            // Lines with the same service, department and unit price are merged into one summary
            // entry. Bridator quantity is weighted by guests, so 2 nights for 3 guests adds 6.
            Cassadettaglio dettRiepilogativo = ListaDettagliPrecedenti.FirstOrDefault(x => x.IdServizi == dettagliocorpo.IdServizi && x.IdReparto == dettagliocorpo.IdReparto && x.ValoreUnitario == dettagliocorpo.ValoreUnitario);
            // The first line with a new service, department and unit price combination creates the
            // summary entry. Later matches add their quantity and value to that same entry.
            if (dettRiepilogativo == null)
            {
              dettRiepilogativo = new Cassadettaglio()
              {
                IdServizi = dettagliocorpo.IdServizi,
                IdReparto = dettagliocorpo.IdReparto,
                ValoreUnitario = dettagliocorpo.ValoreUnitario
              };
              ListaDettagliPrecedenti.Add(dettRiepilogativo);
            }
            decimal? Quantita = dettagliocorpo.Quantita;
            if (Quantita != null && !dettagliocorpo.NumeroOspiti.IsNullOrZero())
              Quantita = Quantita * dettagliocorpo.NumeroOspiti;
            dettRiepilogativo.Quantita = dettRiepilogativo.Quantita.AggiungiValore(Quantita);
            dettRiepilogativo.Valore = dettRiepilogativo.Valore.AggiungiValore(dettagliocorpo.Valore);
          }
        }
      // The bill's own advance records are cloned after the "A" lines have been converted, so both
      // kinds end up in ListaAcconti.
      foreach (Cassaacconti accontoAggiorna in x1.Conto.ListaAcconti)
      {
        Cassaacconti acconto = accontoAggiorna.Clone() as Cassaacconti;
        CassaCorrente.ListaAcconti.Add(acconto);
      }
      CassaCorrente.Sconto = CassaCorrente.Sconto.AggiungiValore(x1.Conto.Sconto);
    }
    // LINQ's Sum over nullable decimals skips nulls, so descriptive lines with no Valore add
    // nothing. If every line is empty, the sum is 0.
    CassaCorrente.TotaleComplessivo = CassaCorrente.ListaDettaglio.Select(x => x.Valore).Sum();
    CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo.AggiungiValore(CassaCorrente.TassaSoggiorno);
    // The document total is the line total plus tourist tax, minus the advances accumulated from
    // the bills.
    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo.SottraiValore(CassaCorrente.Acconto);
    if (InfoGlobali.LicenzaUso == "92" && CassaCorrente.TipoDocumento == "RF" && 
         (CassaCorrente.IdCliente != 877 && CassaCorrente.IdCliente != 3466)) //Agenzie pagamento contanti
      CassaCorrente.CorrispettivoNonPagato = CassaCorrente.TotaleDocumento;
    // This runs once the totals are set. The payment branches below read NettoAPagare after it.
    AggiornaTotaleDocumento();
    // The stored advance residuals for this structure and agency are reloaded. Advances used by
    // this invoice are then merged in by Id.
    ListaResiduoAcconto = provider.CalcolaResiduoAcconto(StrutturaFiltro.Id, ContiDifferitiCorrente.Agenzia.Id);
    if (CassaCorrente.ListaAcconti.Count() != 0)
    {
      UtilizzoAcconti = CassaCorrente.Acconto;
      foreach (var ItemDett in CassaCorrente.ListaAcconti)
      {
        // Each advance's Importo is set to its used amount. A residual already listed with the
        // same Id has that usage added, and an unlisted one is added as a clone.
        ItemDett.Importo = ItemDett.Utilizzo;
        Cassaacconti acc = ListaResiduoAcconto.FirstOrDefault(x => x.Id == ItemDett.Id);
        if (acc == null)
          ListaResiduoAcconto.Add(ItemDett.Clone() as Cassaacconti);
        else
          acc.Utilizzo += ItemDett.Utilizzo;
      }
    }
    ResiduoAcconto = ListaResiduoAcconto.Select(x => x.Residuo).Sum();
    // The advance panel is only ever made visible here, never hidden.
    if (ResiduoAcconto > 0) VisibilitaAcconto = Visibility.Visible;
    if (InfoGlobali.LicenzaUso == "627")
    {
      if (StrutturaFiltro.CodiceAzienda == 1)
        CassaCorrente.Note = "IBAN: IT 00 X 00000 00000 000000000001";
      if (StrutturaFiltro.CodiceAzienda == 2)
        CassaCorrente.Note = "IBAN: IT 00 X 00000 00000 000000000002";
    }
    else if (InfoGlobali.LicenzaUso == "276" || InfoGlobali.LicenzaUso == "838")
    {
      CassaCorrente.Note = "IBAN: " + provider.LeggiIBAN(StrutturaFiltro.IdAzienda);
    }
    // Exactly one branch settles the net amount. Listed cash clients get a cash payment of the
    // full document total. Agencies with a default payment type, outside split payment, get that
    // payment for a non-zero net amount. Otherwise an open item is created, unless split payment
    // applies.
    if (InfoGlobali.LicenzaUso == "92" && CassaCorrente.TipoDocumento == "RF" && 
        CassaCorrente.TipoFatturazione == "D" && (CassaCorrente.IdCliente == 877 || CassaCorrente.IdCliente == 3466)) //Agenzie pagamento contanti
    {
      // If payment type 5 is missing from the list, no payment is added.
      Tipiincassi tipoincasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == 5); //Codice Tipo Incasso Contanti
      if (tipoincasso != null)
      {
        Cassaincassi incasso = new Cassaincassi();
        incasso.TipoIncasso = tipoincasso;
        incasso.IdTipoIncasso = tipoincasso.Id;
        incasso.Valore = CassaCorrente.TotaleDocumento.ToDecimal();
        CassaCorrente.ListaIncassi.Add(incasso);
      }
    }
    else if (ContiDifferitiCorrente.Agenzia.htlIdTipiIncassi != null && !swSplitPayment())
    {
      Tipiincassi tipoincasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == ContiDifferitiCorrente.Agenzia.htlIdTipiIncassi);
      if (tipoincasso != null && !CassaCorrente.NettoAPagare.IsNullOrZero())
      {
        Cassaincassi incasso = new Cassaincassi();
        incasso.TipoIncasso = tipoincasso;
        incasso.IdTipoIncasso = tipoincasso.Id;
        incasso.Valore = CassaCorrente.NettoAPagare.ToDecimal();
        CassaCorrente.ListaIncassi.Add(incasso);
      }
    }
    else 
    {
      if (!swSplitPayment())
      {
        SospesoCorrente = new Partite();
        SospesoCorrente.Importo = CassaCorrente.NettoAPagare.ToDecimal();
        // A zero net amount leaves the open item unattached to the invoice.
        if (SospesoCorrente.Importo != 0)
        {
          SospesoCorrente.Clifor = ContiDifferitiCorrente.Agenzia;
          SospesoCorrente.DataDocumento = CassaCorrente.DataDocumento;
          // With several bills the open item gets a generic description. With one bill it takes
          // that bill's intestazione.
          if (ListaContiDifferiti.Count() > 1)
            SospesoCorrente.Descrizione = "Vouchers vari";
          else
            SospesoCorrente.Descrizione = ListaContiDifferiti[0].Conto.Intestazione;        
          CassaCorrente.ListaSospesi.Add(SospesoCorrente);
        }
      }
    }
    // This runs after the payment or open item is attached, so it sees the final settlement lists.
    AggiornaContante();
    // The note is set only when an open item was created above, and it overwrites any earlier
    // note.
    if (InfoGlobali.LicenzaUso == "154" && CassaCorrente.ListaSospesi.Count() != 0)
    {
      CassaCorrente.Note = "IBAN: IT 00 X 00000 00000 000000000003 - BIC/SWIFT: PASCITM1SAA";
    }
    if (CassaCorrente.IdAnagraficaIntestatario != null)
    {
      GestioneAnagrafica.Model.Anagrafica anagrafica = 
          GestioneAnagraficaProvider.GetAnagrafica(CassaCorrente.IdAnagraficaIntestatario.Value);
      // E-invoicing data is offered only when the holder's registry record has a section, and it
      // is filled only if the user answers Yes.
      if (!string.IsNullOrEmpty(anagrafica.FESezione))
      {
        if (MessageBox.Show("Inserisco i dati particolari in fattura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
        {
          // DatiFe and DatiFeDoc are created together only when DatiFe is null. Otherwise the
          // existing DatiFeDoc receives the values.
          if (CassaCorrente.DatiFe == null)
          {
            CassaCorrente.DatiFe = new Datife();
            CassaCorrente.DatiFeDoc = new Datifedocumenti();
          }
          CassaCorrente.DatiFeDoc.Sezione = anagrafica.FESezione;
          // Only non-empty registry fields overwrite the document values. Empty ones leave what
          // was cloned or created.
          if (!anagrafica.FEDataDocumento.IsNullOrZero())
            CassaCorrente.DatiFeDoc.DataDocumento = anagrafica.FEDataDocumento;
          if (!string.IsNullOrEmpty(anagrafica.FENumeroDocumento))
            CassaCorrente.DatiFeDoc.NumeroDocumento = anagrafica.FENumeroDocumento;
          if (!string.IsNullOrEmpty(anagrafica.FECodiceCommessaConvenzione))
            CassaCorrente.DatiFeDoc.CodiceCommessaConvenzione = anagrafica.FECodiceCommessaConvenzione;
          if (!string.IsNullOrEmpty(anagrafica.FECodiceCUP))
            CassaCorrente.DatiFeDoc.CodiceCUP = anagrafica.FECodiceCUP;
          if (!string.IsNullOrEmpty(anagrafica.FECodiceCIG))
            CassaCorrente.DatiFeDoc.CodiceCIG = anagrafica.FECodiceCIG;
        }
      }
    }
    // Navigation happens last, after the draft, payments and the lock are all in place.
    InfoPage.CambiaPage<UCCassaHotelGestioneRF>(ListaUC, this);
  }
}
