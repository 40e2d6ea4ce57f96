/*
 * Turns each deferred bill selected in ContiDifferitiCorrente into its own agency invoice of type
 * "IN". For each bill it copies the lines and deposits, adds reference lines, computes the totals,
 * settles the invoice by a payment or an open item, and prints it to a PDF in a folder on the
 * shared server. Each bill overwrites CassaCorrente and then runs through AggiornaTotaleDocumento,
 * AggiornaContante and CreaDettaglioDocumento before printing. So CassaCorrente,
 * ListaDettagliPrecedenti, ListaResiduoAcconto and SospesoCorrente end up holding the state of the
 * last bill processed. Two small predicates compare a VAT row or a VAT code with the hotel's
 * stamp-duty VAT code.
 */
namespace CassaHotel.VVModel
{
    using CassaHotel.DataAccess;
    using CassaHotel.Model;
    using Libreria;
    using LibreriaHotel.DataAccess;
    using LibreriaHotel.Model;
    using Main;
    using Microsoft.EntityFrameworkCore;
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using System.Windows.Input;

    public partial class CassaHotelVVM : INotifyPropertyChanged
{
    internal void InvoicesRALRINIA()
    {
      // With nothing selected the method returns before it changes the cursor, so there is nothing
      // to restore.
      if (ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione) == 0)
        return;

      // The previous cursor is kept so it can be put back once a bill has been printed.
      var cursore = Mouse.OverrideCursor;
      Mouse.OverrideCursor = Cursors.Wait;

      foreach (var item in ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione))
      {
        // Each selected deferred bill becomes bridator own invoice. The clone gets Id 0 so it is stored
        // as a new record, and it is reassigned to the agency as holder.
        CassaCorrente = item.Conto.Clone() as Cassa;
        CassaCorrente.Id = 0;
        CassaCorrente.IdCliente = ContiDifferitiCorrente.Agenzia.Id;
        CassaCorrente.IdAnagraficaIntestatario = ContiDifferitiCorrente.Agenzia.IdAnagrafica;
        CassaCorrente.Intestatario = ContiDifferitiCorrente.Agenzia.Anagrafica;
        CassaCorrente.TipoDocumento = "IN";
        // The number comes from the "INVOICE" numbering series, using the document year and the
        // agency code converted to an integer.
        CassaCorrente.NumeroDocumento = Libreria.Varie.GetNumerazione("INVOICE", 0, 0, CassaCorrente.DataDocumento.Year, Libreria.FunzioniNumeriche.ToInt(ContiDifferitiCorrente.Agenzia.Codice), "", true);
        CassaCorrente.Sezionale = 1;
        CassaCorrente.NumeroFiscale = string.Empty;
        CassaCorrente.NumeroScontrino = null;
        CassaCorrente.NumeroChiusuraRegCassa = null;
        CassaCorrente.MatricolaRegCassa = null;
        CassaCorrente.TipoFatturazione = "D";
        CassaCorrente.TipoCalcolo = "D";
        CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
        // These totals are cleared here so that the AggiungiValore calls further down start from
        // null and pick up the source bill's own values.
        CassaCorrente.Acconto = null;
        CassaCorrente.NumeroOspiti = null;
        CassaCorrente.NumeroGratuita = null;
        CassaCorrente.TassaSoggiorno = null;
        CassaCorrente.Sconto = null;
        // Line, payment, open-balance, deposit and VAT lists start empty. They are rebuilt from
        // the source bill instead of sharing bridator collections.
        CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
        CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
        CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
        CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
        CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
        ListaDettagliPrecedenti = new ObservableCollection<Cassadettaglio>(CassaCorrente.ListaDettaglio.Where(x => x.IdServizi.HasValue));
        // The counter numbers the new lines in order: 1 for the agency header line, 2 for the
        // receipt reference, 3 for the optional dates/voucher line, and the copied lines follow
        // from there.
        var ordine = (short)0;
        var dettaglio = new Cassadettaglio
        {
          Ordine = ++ordine,
          Descrizione = "Accomodation Code: " + ContiDifferitiCorrente.Agenzia.htlAccomodationCode + "   Sap Vendor Number: " + ContiDifferitiCorrente.Agenzia.htlSapVendorNumber
        };
        CassaCorrente.ListaDettaglio.Add(dettaglio);

        CassaCorrente.Acconto = Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.Acconto, item.Conto.Acconto);
        CassaCorrente.TassaSoggiorno = Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.TassaSoggiorno, item.Conto.TassaSoggiorno);
        CassaCorrente.NumeroOspiti = (short?)Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.NumeroOspiti, item.Conto.NumeroOspiti);
        CassaCorrente.NumeroGratuita = (byte?)Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.NumeroGratuita, item.Conto.NumeroGratuita);
        // The arrival date can only move earlier and the departure date only later, and a source
        // date that is null or zero is ignored.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataArrivo) &&
            item.Conto.DataArrivo < CassaCorrente.DataArrivo)
          CassaCorrente.DataArrivo = item.Conto.DataArrivo;
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataPartenza) &&
            item.Conto.DataPartenza > CassaCorrente.DataPartenza)
          CassaCorrente.DataPartenza = item.Conto.DataPartenza;
        dettaglio = new Cassadettaglio();
        dettaglio.Ordine = ++ordine;
        dettaglio.Tipo = "R";
        // The reference is the fiscal number when there is one and swNumeroFiscale is true.
        // Otherwise it is the document number, a slash, then the receipt suffix or, if that is
        // empty, the sezionale. For example, number 125 with sezionale 1 and no suffix gives
        // "125/1".
        var stringaTestamento = item.Conto.NumeroFiscale;
        if (string.IsNullOrEmpty(stringaTestamento) || DatiGeneraliHotel.swNumeroFiscale != true)
        {
          stringaTestamento = item.Conto.NumeroDocumento.ToString() + "/";
          if (string.IsNullOrEmpty(StrutturaFiltro.SuffissoRicevute))
            stringaTestamento += item.Conto.Sezionale.ToString("0");
          else
            stringaTestamento += StrutturaFiltro.SuffissoRicevute;
        }

        // When the bill has a receipt number, the fiscal number is cited as the receipt reference
        // in place of the built string.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.NumeroScontrino))
          dettaglio.Descrizione = "Rif. scontrino " + item.Conto.NumeroFiscale + " del " + item.Conto.DataDocumento.ToShortDateString();
        else
          dettaglio.Descrizione = "Rif. r.f. nr. " + stringaTestamento + " del " + item.Conto.DataDocumento.ToShortDateString();

        // The bill's heading name is added unless swEscludiNomiReferenti is set.
        if (!string.IsNullOrEmpty(item.Conto.Intestazione) && !swEscludiNomiReferenti)
          dettaglio.Descrizione += " " + item.Conto.Intestazione;
        // IdCassaDifferita links this reference line back to the deferred bill it came from.
        dettaglio.IdCassaDifferita = item.Conto.Id;
        CassaCorrente.ListaDettaglio.Add(dettaglio);
        // This extra line is added when the bill has an arrival date, a departure date or a
        // voucher. Its description starts out null, so with no arrival it begins with " Partenza".
        if (!(Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataArrivo) &&
          Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataPartenza)) ||
          !string.IsNullOrEmpty(item.Conto.Voucher))
        {
          dettaglio = new Cassadettaglio();
          dettaglio.Ordine = ++ordine;
          if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataArrivo))
            dettaglio.Descrizione = "Arrivo " + item.Conto.DataArrivo.Value.ToShortDateString();
          if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Conto.DataPartenza))
            dettaglio.Descrizione = dettaglio.Descrizione + " Partenza " + item.Conto.DataPartenza.Value.ToShortDateString();
          if (!string.IsNullOrEmpty(item.Conto.Voucher))
            dettaglio.Descrizione = dettaglio.Descrizione + " Bkg ref." + item.Conto.Voucher;

          CassaCorrente.ListaDettaglio.Add(dettaglio);
        }


        foreach (var itemdet in item.Conto.ListaDettaglio)
        {
          // Lines of type "A" become deposit entries through a property copy and are not kept as
          // invoice lines. Every other line is cloned and renumbered.
          if (itemdet.Tipo == "A")
          {
            var itemacc = new Cassaacconti();
            Libreria.GestioneDB.CopiaProprieta(itemdet, itemacc);
            CassaCorrente.ListaAcconti.Add(itemacc);
          }
          else
          {
            var dettaglio1 = itemdet.Clone() as Cassadettaglio;
            dettaglio1.Ordine = ++ordine;
            CassaCorrente.ListaDettaglio.Add(dettaglio1);
            // Priced service lines are summed into ListaDettagliPrecedenti, with one entry per
            // service, department and unit price.
            if (dettaglio1.IdServizi != null && dettaglio1.ValoreUnitario != null)
            {
              var dettagliopresente = ListaDettagliPrecedenti.FirstOrDefault(x => x.IdServizi == dettaglio1.IdServizi &&
                x.IdReparto == dettaglio1.IdReparto && x.ValoreUnitario == dettaglio1.ValoreUnitario);
              if (dettagliopresente == null)
              {
                dettagliopresente = new Cassadettaglio
                {
                  IdServizi = dettaglio1.IdServizi,
                  IdReparto = dettaglio1.IdReparto,
                  ValoreUnitario = dettaglio1.ValoreUnitario
                };
                ListaDettagliPrecedenti.Add(dettagliopresente);
              }
              var quantita = dettaglio1.Quantita;
              // The quantity is scaled by the line's guest count. For example, 3 nights for 2
              // guests adds 6.
              if (quantita != null && !Libreria.FunzioniNumeriche.IsNullOrZero(dettaglio1.NumeroOspiti))
                quantita = quantita * (decimal)dettaglio1.NumeroOspiti;
              dettagliopresente.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(dettagliopresente.Quantita, quantita);

              dettagliopresente.Valore = Libreria.FunzioniNumeriche.AggiungiValore(dettagliopresente.Valore, dettaglio1.Valore);

            }
          }
        }
        // The source bill's own deposit records are carried over as clones as well.
        foreach (var itemaccdet in item.Conto.ListaAcconti)
        {
          var acconto = (itemaccdet.Clone() as Cassaacconti);
          CassaCorrente.ListaAcconti.Add(acconto);
        }
        CassaCorrente.Sconto = Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.Sconto, item.Conto.Sconto);

        // Line values are summed, the tourist tax is added and the deposit is taken off. For
        // example, lines of 300, tax of 10 and a deposit of 50 give TotaleComplessivo 310 and
        // TotaleDocumento 260.
        CassaCorrente.TotaleComplessivo = CassaCorrente.ListaDettaglio.Select(x => x.Valore).Sum();
        CassaCorrente.TotaleComplessivo = Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleComplessivo, CassaCorrente.TassaSoggiorno);
        CassaCorrente.TotaleDocumento = Libreria.FunzioniNumeriche.SottraiValore(CassaCorrente.TotaleComplessivo, CassaCorrente.Acconto);
        AggiornaTotaleDocumento();
        // The agency's outstanding deposits are reloaded for the current structure before this
        // invoice's deposits are applied to them.
        ListaResiduoAcconto = provider.CalcolaResiduoAcconto(StrutturaFiltro.Id, ContiDifferitiCorrente.Agenzia.Id, null);
        // Each carried deposit counts bridator use as bridator amount. It is then either added to the
        // outstanding-deposit list or bridator use is added to the matching entry, so the remaining
        // balance reflects this invoice.
        if (CassaCorrente.ListaAcconti.Count != 0)
        {
          UtilizzoAcconti = CassaCorrente.Acconto;
          foreach (var itemac in CassaCorrente.ListaAcconti)
          {
            // On the invoice, a carried deposit's amount is set to the part actually used.
            itemac.Importo = itemac.Utilizzo;
            var accconto = ListaResiduoAcconto.FirstOrDefault(x => x.Id == itemac.Id);
            if (accconto == null)
              ListaResiduoAcconto.Add(itemac.Clone() as Cassaacconti);
            else
              accconto.Utilizzo += itemac.Utilizzo;
          }
        }
        // The visibility flag is only switched on here, when the remaining balance is positive,
        // and is never switched off.
        ResiduoAcconto = ListaResiduoAcconto.Select(x => x.Residuo).Sum();
        if (ResiduoAcconto > 0)
          VisibilitaAcconto = Visibility.Visible;

        if (Libreria.InfoGlobali.LicenzaUso == "92" && CassaCorrente.TipoDocumento == "RF" && CassaCorrente.TipoFatturazione == "D" && (CassaCorrente.IdCliente == 877 || CassaCorrente.IdCliente == 3466))
        {
          var bancomat = ListaTipiIncasso.FirstOrDefault(x => x.Id == 5);
          if (bancomat != null)
          {
            var incasso = new Cassaincassi();
            incasso.TipoIncasso = bancomat;
            incasso.IdTipoIncasso = bancomat.Id;
            incasso.Valore = CassaCorrente.TotaleDocumento.ToDecimal();
            CassaCorrente.ListaIncassi.Add(incasso);
          }
        }
        else if (ContiDifferitiCorrente.Agenzia.htlIdTipiIncassi != null && !swSplitPayment())
        {
          // When the agency has a default payment type and split payment is off, one payment of
          // that type covers the whole net amount. No payment is added if the type is not in
          // ListaTipiIncasso or the net amount is null or zero.
          var tipoincasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == ContiDifferitiCorrente.Agenzia.htlIdTipiIncassi);
          if (tipoincasso != null && !Libreria.FunzioniNumeriche.IsNullOrZero(CassaCorrente.NettoAPagare))
          {
            var incasso = new Cassaincassi();
            incasso.TipoIncasso = tipoincasso;
            incasso.IdTipoIncasso = tipoincasso.Id;
            incasso.Valore = CassaCorrente.NettoAPagare.ToDecimal();
            CassaCorrente.ListaIncassi.Add(incasso);
          }
        }
        else
        if (!swSplitPayment())
        {
          // With no default payment type and split payment off, the net amount is left as an open
          // item for the agency. The item is added only when it is non-zero.
          SospesoCorrente = new Partite();
          SospesoCorrente.Importo = CassaCorrente.NettoAPagare.ToDecimal();
          if (SospesoCorrente.Importo != 0)
          {
            SospesoCorrente.Clifor = ContiDifferitiCorrente.Agenzia;
            SospesoCorrente.DataDocumento = CassaCorrente.DataDocumento;
            SospesoCorrente.Descrizione = item.Conto.Intestazione;
            CassaCorrente.ListaSospesi.Add(SospesoCorrente);
          }
        }
        AggiornaContante();
        ListaConti = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
        // If CreaDettaglioDocumento fails, the whole method returns, and the remaining selected
        // bills are not processed.
        if (!CreaDettaglioDocumento(true))
          return;

        Libreria.InfoGlobali.IdStrutturaRicettivaCorrente = CassaCorrente.IdStrutturaRicettiva;
        var nomereport1 = "Hotel.ContoHotel.Fattura.rdlc";
        // The invoice header parameters are copied into report parameters for the
        // "Hotel.ContoHotel.Fattura.rdlc" report.
        var listapar = LibreriaHotelProvider.GetParametriIntestazioneFattura();
        var lista = new List<ParametriReport>();
        foreach (var itemp in listapar)
          lista.Add(new ParametriReport { Nome = itemp.Nome, Valore = itemp.Valore });
        var cv = new ElsatixRepo("LibreriaStampe", listaconti, nomereport1, lista)
        {
          swImmagineEsterna = true
        };
        // The PDFs go in a Telematici\InvoicesRALRINIA folder on the shared server path, which is
        // created on first use.
        var cartellaInvoices = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\InvoicesRALRINIA";

        if (!System.IO.Directory.Exists(cartellaInvoices))
              System.IO.Directory.CreateDirectory(cartellaInvoices);

        // The file name is the document number, a "Y", then the document year. For example, number
        // 42 gives "42Y" followed by the year. The same text is used as the printed invoice
        // heading.
        var nomefile = CassaCorrente.NumeroDocumento.ToString() + "Y" + CassaCorrente.DataDocumento.Year.ToString();
        ListaConti[0].IntestazioneDocumento = "Invoice nr. " + nomefile;
        var stampafilePDF = cartellaInvoices + "\\" + nomefile;
        cv.StampaDirettaPDF(stampafilePDF);

        // The cursor is restored and the completion message shown once for each bill, since both
        // steps sit inside the loop.
        Mouse.OverrideCursor = cursore;
        MessageBox.Show("Generazione terminata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
      }
    }

    /// <summary>
    /// These predicates match a VAT row or a VAT code against the hotel's stamp-duty VAT code.
    /// </summary>
    private bool IsCassaIvaBollo(Cassaiva x) => x.CodiceIva == DatiGeneraliHotel.CodiceIvaBollo;
    private bool IsCodiceIvaBollo(Codiciiva x) => x.Codice == DatiGeneraliHotel.CodiceIvaBollo;
}
}
