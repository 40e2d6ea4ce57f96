/*
 * Builds parts of an electronic invoice (FatturaElettronicaType) from stored documents and shares
 * view-model state with the other builders of this partial class. TotaliIvaMagazzino fills the VAT
 * summary array of a warehouse movement's invoice. CalcoloImponibile works out a line's net amount
 * from price, discounts, quantity and an article coefficient. InvioDocumentiParcellazione loops
 * over fee documents in the selected range and, for each, sets shared state (CliforFE, DatiFe,
 * DatiAnnualiFE, CertificazioneFE, PartitaApertaFE, CondizionePagamentoFE). It then calls the
 * header, body, footer, totals and payment builders in a fixed order before InvioFile, so that
 * state must be assigned before each builder runs.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using Microsoft.Win32;
using System.Xml.Serialization;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;
using System.Net.Http;
using System.Net.Http.Headers;
using System.IO.Compression;
using System.Net.WebSockets;
using System.IO;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.DataAccess;
using System.Net.Mail;
using LibreriaMagazzino.Model;
using static Libreria.PartiteAperte;
using Hotel = LibreriaHotel.Model;
using HotelProvider = LibreriaHotel.DataAccess;
using Paghe = LibreriaPaghe.Model;
using PaghePro = LibreriaPaghe.DataAccess;
using LibreriaHotel.Model;
using Webservice = LibreriaWS;
using Contabilita = LibreriaContabilita.Model;
using ArchiviContab = LibreriaContabilita.DataAccess;
using Mag = LibreriaMagazzino.Model;
using ArchiviMag = LibreriaMagazzino.DataAccess;
using Partite = Libreria.PartiteAperte.Partite;
using Datife = LibreriaMagazzino.Model.Datife;









namespace FatturazioneElettronica.VVModel
{
  public partial class FatturazioneElettronicaVVM:ZENRELORModel
  {
    #region Common

    /// <summary>
    /// Works in two passes: first it counts the summary entries into NumRighiIva, then it allocates
    /// DatiRiepilogo with exactly that length and fills it. Every condition that adds to the count
    /// must match one that writes an entry, or the fill runs past the array or leaves slots empty.
    /// DettaglioLinee must already be filled, because it is inspected below.
    /// </summary>
    void TotaliIvaMagazzino(FatturaElettronicaType fe, Mag.Movimentimagazzino movimento)
    {
      // Three states: null means no zero-priced N2/N22 detail line; false means such a line exists
      // but no VAT row carries an N2/N22 code, so a zero summary entry is needed; true means a VAT
      // row already covers it.
      bool? swNat= null;
      int NumRighiIva = movimento.ListaMovimentiIva.Count();
      foreach (Mag.Movimentimagazzinoiva rigo in movimento.ListaMovimentiIva)
      {
        // Rows of type O or V get no entry of their own; their taxable amounts are pooled into
        // ImpSenzaIva further down.
        if(rigo.TipoRigoIva=="O" || rigo.TipoRigoIva=="V") NumRighiIva -=1;
      }

      if(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee.FirstOrDefault(x=>(x.Natura==NaturaType.N22|| x.Natura==NaturaType.N2) && x.PrezzoTotale==0)!=null)
      {
        swNat=false;
        foreach (Mag.Movimentimagazzinoiva rigo in movimento.ListaMovimentiIva)
        {
          var codiceIva = ArchiviContab.ArchiviProvider.GetCodiciIva(rigo.CodiceIva);
          if(codiceIva!=null && (codiceIva.Natura=="N2"|| codiceIva.Natura=="N22")) swNat=true;
        }
        // Example: three VAT rows, one of type O, no N2/N22 code, and a zero-priced N2 detail line
        // give 3 - 1 + 1 = 3 entries.
        if(swNat==false) NumRighiIva +=1;
      }

      decimal ImpNatura=0;
      foreach (Mag.Movimentimagazzinoarticoli articolo in movimento.ListaMovimentiArticoli)
      {
        // Articles with no VAT code and a nonzero taxable amount are summed; two such articles of
        // 10.00 and 5.50 give ImpNatura 15.50.
        if(string.IsNullOrEmpty(articolo.CodiceIva)&& !articolo.TotaleImponibile.IsNullOrZero())
            ImpNatura += articolo.TotaleImponibile.ToDecimal();
      }
        
      // Keeps the original sum, because ImpNatura may be zeroed below while the amount still has
      // to be placed on an entry at the end.
      decimal ImponibileNew=ImpNatura;
      if(ImpNatura!=0)
      {
        foreach (Mag.Movimentimagazzinoiva rigoIva in movimento.ListaMovimentiIva)
        {
          var codiceIva = ArchiviContab.ArchiviProvider.GetCodiciIva(rigoIva.CodiceIva);
          // When a VAT row already has an N2/N22 code, no separate entry is made; the amount is
          // moved onto that row by the final loop instead.
          if(codiceIva!=null &&(codiceIva.Natura=="N2"|| codiceIva.Natura=="N22")) ImpNatura=0;
        }
        if(ImpNatura!=0) NumRighiIva +=1;
      }
      
      
      decimal ImpSenzaIva=0;
      foreach (Mag.Movimentimagazzinoiva rigoIva in movimento.ListaMovimentiIva)
      {
        if(rigoIva.TipoRigoIva=="O"|| rigoIva.TipoRigoIva=="V") ImpSenzaIva+=rigoIva.Imponibile;
      }
      if(ImpSenzaIva!=0)
      {
        // With swNat false, the pooled O/V entry takes the slot already counted for the zero
        // N2/N22 entry, so nothing is added. Resetting swNat to null stops that zero entry from
        // also being written.
        if(swNat==true || swNat==null) NumRighiIva +=1;
        swNat=null;
      }
      // Entries are written in this order: the VAT rows in list order (skipping O/V), then the
      // pooled O/V entry, then the zero N2/N22 entry, then the entry for articles without a VAT
      // code.
      fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new DatiRiepilogoType[NumRighiIva];
      int i = 0;
      foreach (Mag.Movimentimagazzinoiva rigoIva in movimento.ListaMovimentiIva)
      {
        if(rigoIva.TipoRigoIva=="O" || rigoIva.TipoRigoIva=="V") 
        {
          continue;
        }
        
        string EsigibilitaIva = string.Empty;
        // The VAT code record gives the rate, nature, print description and legal reference used
        // for this entry.
        var codIva = ArchiviContab.ArchiviProvider.GetCodiciIva(rigoIva.CodiceIva);
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new FatturazioneElettronica.ClasseFE123.DatiRiepilogoType();
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = codIva.Aliquota.ToDecimal(); ;
        // Optional values are written together with their Specified flag, so the XML serializer
        // leaves them out unless set.
        if(!rigoIva.SpeseAccessorie.IsNullOrZero())
        {
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].SpeseAccessorie = rigoIva.SpeseAccessorie.Value;
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].SpeseAccessorieSpecified = true;
        }
        // Any nature other than N0 forces a zero rate. Enum.Parse throws if the code is not a
        // NaturaType member name. Immediate collectability "I" is set only when there is no nature
        // or it is N0.
        if(!String.IsNullOrEmpty(codIva.Natura)&& codIva.Natura !="N0")
        {
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codIva.Natura);
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
        }
        else EsigibilitaIva ="I";   
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(rigoIva.Imponibile);
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = ImpostaValore(rigoIva.Imposta);
        // Regimes RF16 and RF17, or VAT regime "V", override collectability to "D" (deferred). The
        // split-payment code then overrides it to "S" unless bridator nature is N6, so "S" wins when
        // both apply.
        if(DatiAnnualiFE.FERegimeFiscale=="RF16"||DatiAnnualiFE.FERegimeFiscale=="RF17"||DatiAnnualiFE.RegimeIVA=="V") EsigibilitaIva = "D";
        if(codIva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI" && codIva.Natura != "N6") EsigibilitaIva ="S";
        // The value "I", "D" or "S" is parsed by name into EsigibilitaIVAType and marked as
        // specified.
        if(!String.IsNullOrEmpty(EsigibilitaIva))
        {
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVA = (EsigibilitaIVAType)Enum.Parse(typeof(EsigibilitaIVAType), EsigibilitaIva);
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVASpecified = true;
        }
        if(!String.IsNullOrEmpty(codIva.RiferimentoNormativo))
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = codIva.RiferimentoNormativo;
        if(rigoIva.TipoRigoIva=="O"|| rigoIva.TipoRigoIva=="V")
        {
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;   
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
          // The nature depends on the document date: N2 before a fixed cutoff and N22 from then
          // on. The same rule repeats in each zero-rate entry below.
          if(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data<new DateTime(2020,10,01)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N2;
          else fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N22;
          fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
        }
        i++;
      }
      // The pooled O/V entry gets zero rate and zero tax, and no collectability is written for it.
      if(ImpSenzaIva!=0)
      {
        string EsigibilitaIva = string.Empty;
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new FatturazioneElettronica.ClasseFE123.DatiRiepilogoType();        
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(ImpSenzaIva);
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;   
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
        if(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data<new DateTime(2020,10,01)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N2;
        else fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N22;
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
        i++;
      }
      // A placeholder entry with all amounts zero, so zero-priced N2/N22 detail lines have a
      // matching summary nature.
      if(swNat==false)
      {
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new FatturazioneElettronica.ClasseFE123.DatiRiepilogoType();
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = 0.00M;
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA=0.00M;
        if(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data<new DateTime(2020,10,01)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N2;
        else fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N22; // Cambiato a Ottobre 2020 alla partenza NON imponibili, prima del 1 ottobre da fattura
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
        i++;
      }
      // A separate entry for articles without a VAT code, written only when no VAT row already had
      // an N2/N22 nature.
      if(ImpNatura!=0)
      {
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new FatturazioneElettronica.ClasseFE123.DatiRiepilogoType();
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(ImpNatura);
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;   
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
        if(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data<new DateTime(2020,10,01)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N2;
        else fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = NaturaType.N22;
        fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
        i++;
       
      }
      // The no-VAT-code amount was not given bridator own entry, so it is assigned to the first N2/N22
      // entry. ImponibileNew is zeroed after the first match, so later matching entries are set to
      // 0.
      if(ImpNatura==0 && ImponibileNew!=0)
      {
        foreach (DatiRiepilogoType item in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
        {
          if(item.NaturaSpecified && (item.Natura == NaturaType.N22 || item.Natura == NaturaType.N2)) 
          {
            item.ImponibileImporto=ImponibileNew;
            ImponibileNew=0;
          }        
        }
      }
    }
    /// <summary>
    /// Net line amount. The absolute discount comes off first, then up to three percentage
    /// discounts, each applied to the already-reduced price and rounded to decimali. Example: price
    /// 100 less 10 gives 90; 10% gives 9.00, leaving 81; 5% gives 4.05, leaving 76.95; quantity 2
    /// gives 153.90.
    /// </summary>
    private static decimal? CalcoloImponibile(Mag.Movimentimagazzinoarticoli articolo, int decimali=2)
    {
      int DIVISOR = 100;
      int QTA = 1;
      Articoli a = null;
      if (articolo.IdArticolo.IsNullOrZero() == false)
      {
        int? IdArticolo = articolo.IdArticolo;
        // The article is loaded only when IdArticolo is set; otherwise a stays null, and the
        // coefficient step below is guarded by the same check.
        a = ArchiviMag.ArchiviProvider.GetArticolo(IdArticolo.Value);
      }
      decimal? d1 = articolo.PrezzoUnitario;
      decimal? d2 = articolo.ScontoImporto;
      if (d2.HasValue)
      {
        d1 = (articolo.PrezzoUnitario - articolo.ScontoImporto);
      }
      decimal? scontopercento = articolo.Sconto01;
      if (scontopercento.HasValue)
      {
        decimal? d3 = ((d1 * articolo.Sconto01) / (decimal)DIVISOR);
        decimal scontovalore = d3.ToDecimal().Arrotonda(decimali);
        d1 = (d1 - scontovalore);
      }
      scontopercento = articolo.Sconto02;
      if (scontopercento.HasValue)
      {
        decimal? d3 = ((d1 * articolo.Sconto02) / (decimal)DIVISOR);
        decimal scontovalore = d3.ToDecimal().Arrotonda(decimali);
        d1 = (d1 - scontovalore);
      }
      scontopercento = articolo.Sconto03;
      if (scontopercento.HasValue)
      {
        decimal? d3 = ((d1 * articolo.Sconto03) / (decimal)DIVISOR);
        decimal scontovalore = d3.ToDecimal().Arrotonda(decimali);
        d1 = (d1 - scontovalore);
      }
      decimal? qta = articolo.Quantita;
      // A missing or zero quantity counts as 1, so the price per unit becomes the line amount.
      if (articolo.Quantita.IsNullOrZero()) qta = QTA;
      d1 = (d1 * qta);
      // The sales coefficient applies only when it is nonzero and not 1, and the line's unit
      // equals the article's unit. Example: 153.90 × 1.5 = 230.85 after rounding.
      if (articolo.IdArticolo.IsNullOrZero() == false && a.CoefficienteVendita.IsNullOrZero()==false && a.CoefficienteVendita != QTA)
      {
        if(articolo.IdUnitaMisura == a.IdUnitaMisura)
          d1 = (d1 * a.CoefficienteVendita).ToDecimal().Arrotonda(decimali);
      }
      d1 = d1.ToDecimal().Arrotonda(decimali);
      return d1;
    }
    /// <summary>
    /// Generates and sends invoices for fee documents. It may switch AziendaCorrente to another
    /// company first, and several failed checks end the whole run, not just the current document.
    /// </summary>
    internal void InvioDocumentiParcellazione()
    {
      LeggiUtilizzo();
      GestioneAnagrafica.Model.Anagraficadati770 aziendaFiscale = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica770(AziendaCorrente.IdAnagrafica);
      var aziendaClifor = ListaClifor.FirstOrDefault(x => x.IdAnagrafica == AziendaCorrente.IdAnagrafica);
      // When the current company's customer record names an IdClienteContabilizzazioneFatture, the
      // company linked to that customer's registry entry becomes AziendaCorrente for the rest of
      // the run. First throws if no customer has that id.
      if(aziendaClifor!=null && aziendaClifor.IdClienteContabilizzazioneFatture!=null)
      {

        var clifor= ListaClifor.First(x => x.Id == aziendaClifor.IdClienteContabilizzazioneFatture);
        
        var aziendaFatturazione =  ListaAziende.FirstOrDefault(x => x.IdAnagrafica == clifor.IdAnagrafica);
        if(aziendaFatturazione != null) AziendaCorrente=aziendaFatturazione;
      }
      if(!ControlloDatiAzienda()) return;
      PaghePro.CalcoloParcellazioneProvider calcoloParcellazioneProvider= new PaghePro.CalcoloParcellazioneProvider();
      // Documents are selected for the possibly switched company by the date and number range.
      ObservableCollection<Paghe.Parcella> movimenti= calcoloParcellazioneProvider.GetDocumentiFE(AziendaCorrente.Id, DallaData, AllaData, DalNumero, AlNumero);

      if(movimenti.Count() != 0)
      {
        foreach(Paghe.Parcella movimento in movimenti)
        {
          CliforFE = new ClientiFornitori();
          Aziende clifor = ListaAziendeParcellazione.First(x => x.Id == movimento.IdCliente);
          CliforFE.IdAnagrafica = clifor.IdAnagrafica;
          CliforFE.DatiAnagrafici = provider.GetAnagrafica(CliforFE.IdAnagrafica);
          CodicePA = CliforFE.DatiAnagrafici.FECodiceUfficioPA;
          EmailPEc = CliforFE.DatiAnagrafici.EmailPec;
          // When AnagraficaFiltro is set, only that customer's documents are processed.
          if (AnagraficaFiltro != null && CliforFE.IdAnagrafica != AnagraficaFiltro.Id) continue;
          SedeFE = ListaSedi.First(x => x.IdAziende == AziendaCorrente.Id);
          DatiFe= new Datife();
          if(!movimento.IdDatiFe.IsNullOrZero()) DatiFe=provider.LeggiDatiFe(movimento.IdDatiFe.Value);
          // DatiAnnualiFE is later read by the summary builders for the tax regime. If it is
          // missing, or its regime is empty, the run stops with a message.
          DatiAnnualiFE = ListaDatiAnnuali.FirstOrDefault(x => x.IdAzienda == AziendaCorrente.Id && x.Anno == AnnoFE);
          FEAnno =ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == AnnoFE);
          if (DatiAnnualiFE==null)
          {
            System.Windows.MessageBox.Show("Impostare il regime fiscale nei dati annuali attività per l'azienda "+AziendaCorrente.DatiAnagrafici.RagionprineVane,InfoGlobali.TitoloMessaggio);
            return;
          }
          if (string.IsNullOrEmpty(DatiAnnualiFE.FERegimeFiscale))
          {
            System.Windows.MessageBox.Show("Impostare Regime fiscale su dati annuali attività per l'azienda "+AziendaCorrente.DatiAnagrafici.RagionprineVane,InfoGlobali.TitoloMessaggio,MessageBoxButton.OK, MessageBoxImage.Error);
            return;
          }

          if (CtrClifor("P", movimento.Id))
          {
            Tabellafe tabellafe = provider.GetTabellaFe("P", movimento.Id);
            // In regeneration mode (swRicreaXml), only documents already registered whose XML file
            // is absent from FormazioneDirectory are rebuilt; all others are skipped.
            if(swRicreaXml && tabellafe == null){
              continue;
            }
            if(swRicreaXml && tabellafe != null && System.IO.File.Exists(FormazioneDirectory() + "\\" + tabellafe.NomeFile.Trim() + ".xml")) {
              continue;
            }
            // First-time documents get a new register record. If ControlloNumeroDocumenti fails,
            // the loop breaks, but the closing message and ControlloNumeroDocumenti5 still run.
            if (tabellafe == null)
            {
              if(!ControlloNumeroDocumenti()) break;
              tabellafe = new Tabellafe();
              tabellafe.Esercizio = AnnoFE;
              tabellafe.Provenienza = "P";
              tabellafe.IdProvenienza = movimento.Id;
              tabellafe.Utente = InfoGlobali.CodiceUtente;
              tabellafe.DataDocumento = movimento.DataFattura.Value;
              tabellafe.NumeroDocumento = movimento.NumeroFattura.ToString();
              tabellafe.IdAnagrafica = CliforFE.IdAnagrafica;
              tabellafe.IdAzienda = (short) AziendaCorrente.Id;
              tabellafe.TipoDocumentoFE =  "TD01";
              // The default document type is replaced by TipoDocumentoParcella only when it is set
              // and either the licence code matches or Debug is on.
              if ((InfoGlobali.LicenzaUso == "21"||Debug) && !string.IsNullOrEmpty(TipoDocumentoParcella)) tabellafe.TipoDocumentoFE =  TipoDocumentoParcella;
            }

            CertificazioneFE = provider.LeggiCertificazione(movimento.IdCliente, movimento.NumeroFattura.ToString(), (DateTime)movimento.DataFattura.Value.Date,AziendaCorrente.IdAnagrafica);
            
            FatturaElettronicaType fe = new FatturaElettronicaType();
            // The builders run in this order: transmission header, a one-element body array,
            // document header, certification, lines, related documents, footer, VAT totals and
            // payments. Each later step writes into FatturaElettronicaBody[0], so the array must
            // exist first.
            ImpostaTestata(  fe);
            fe.FatturaElettronicaBody = new FatturaElettronicaBodyType[1];
        
            TestataDocumentoParcellazione(fe, movimento);
            Certificazione(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento);
        
            CorpoParcellazione(aziendaFiscale, fe, movimento);

            // When swNatura is false after the lines are built, the run ends with nothing sent for
            // this or any later document.
            if(!swNatura) return;
            DocumentiCorrelati(null, null, movimento, fe);

            PiedeParcellazione(fe, movimento);
            TotaliIvaParcellazione(fe, movimento);

            PartitaApertaFE=new Partite();
            // The placeholder Partite is replaced by the lookup. Pagamenti reads this open item
            // together with CondizionePagamentoFE, whose payment type is fixed to MP05.
            PartitaApertaFE = PartiteAperte.GetPartita(movimento.Id, "P");
            CondizionePagamentoFE = new Mag.Tipipagamenti();
            CondizionePagamentoFE.FETipoPagamento = "MP05";
            Pagamenti(fe);
            // A failed send returns at once, which skips the closing message and
            // ControlloNumeroDocumenti5.
            if(!InvioFile(fe, tabellafe)) return;
          } 
        }
        // Appended even when every document was skipped or the loop broke early.
        ElencoMovimenti = ElencoMovimenti + "Fine creazione fatturazione elettronica"+ Environment.NewLine; 
      }
      else{
        ElencoMovimenti = ElencoMovimenti + "Nessun documento da elaborare"+ Environment.NewLine; 
      }
      ControlloNumeroDocumenti5();

    }


    #endregion

  }
}
