/*
 * Keeps a warehouse document's article lines, footer and printing in step inside a WPF view-model
 * that works on the current document (ItemCorrente) and its document type
 * (DocumentoMagazzinoCorrente). Before a preview or a print, ctrTotaliArticoli drops blank lines,
 * fills in missing ledger accounts, reprices lines and recomputes the document total, and only
 * then is StampaDocumento called. Shared fields such as ItemArticoloCorrente, ArticoloCorrente and
 * CertificazioneCorrente are set by one method and read by the library helpers or by later
 * methods. The footer methods fill in withholding and contribution amounts and check that payments
 * do not exceed the net amount due. For purchase documents, net purchase prices can be written
 * back to the article records.
 */
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Linq;
using System.Windows;
using System;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using MovimentiMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Text.RegularExpressions;
using MovimentiMagazzino.Model;
using System.Security.Principal;
using Libreria;

namespace MovimentiMagazzino.VVModel
{
  public partial class MovimentiMagazzinoVVM : Libreria.ZENRELORModel
  {
    #region Controlli e Componenti Comuni

    /// <summary>
    /// Controllo dei totali articoli. Necessario in evento di stampa o salvataggio GUI.
    /// </summary>
    public void ctrTotaliArticoli()
    {
      // Set when at least one line is recalculated; the document total is recomputed only in that
      // case.
      Boolean swaggiorna = false;

      if (ItemCorrente != null && ItemCorrente.ListaMovimentiArticoli != null)
      {
        // The line kind used to look up the fallback account is "A" when TipoRichiesta is "F" and
        // "V" otherwise.
        var tipolinea = "V";
        if (DocumentoMagazzinoCorrente.TipoRichiesta == "F") tipolinea = "A";
        foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli)
        {
          // selezione delle linee libere
          if (item.TipoRigo == null && item.IdArticolo == null)
          {
            // A blank line that is already saved is deleted from the database and its Id is reset
            // to 0. The filter after the loop keeps only lines whose Id is not 0, so every line
            // with Id 0 at that point leaves the collection.
            if (item.Id != 0)
            {
              LibreriaMagazzino.MovimentiMagazzino.CancellaRigo(item.Id);
              item.Id = 0;
            }
          }
          else
          {
            // calcolo totali per articoli con chiave articolo
            if (item.IdArticolo != null && item.TipoRigo != "O")
            {
              // A line is recalculated only if it has a unit price but no total, or if it has no
              // account. Lines with TipoRigo "O" never get here because of the condition above.
              if ((!Libreria.FunzioniNumeriche.IsNullOrZero(item.PrezzoUnitarioImputato) && Libreria.FunzioniNumeriche.IsNullOrZero(item.Totale)) || Libreria.FunzioniNumeriche.IsNullOrZero(item.IdSottoconto))
              {
                // The loop item becomes the shared current line, because the helpers called below
                // work on these shared fields.
                ItemArticoloCorrente = item;

                //Leggo Articolo
                ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)item.IdArticolo);

                //Attribusco conto
                if (Libreria.FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdSottoconto))
                {
                  // The default account is the article's sales account; for "F" documents the
                  // purchase account replaces it.
                  ItemArticoloCorrente.IdSottoconto = ArticoloCorrente.IdSottocontoVendita;

                  if (DocumentoMagazzinoCorrente.TipoRichiesta == "F")
                  {
                    ItemArticoloCorrente.IdSottoconto = ArticoloCorrente.IdSottocontoAcquisti;
                  }
                  if (Libreria.FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdSottoconto))
                  {
                    // Fallback when the article has no account: the line record with the chosen
                    // kind and the document's IdLineaVenditaAcquisti supplies the account.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti))
                    {
                      //Cerco la linea di vendita legata al documento
                      var listalinee = LibreriaMagazzino.DataAccess.ArchiviProvider.GetLinee();
                      // A matching line record must exist; with none, FirstOrDefault returns null
                      // and reading scIdMerci throws a NullReferenceException.
                      ItemArticoloCorrente.IdSottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdMerci;
                      if (ItemArticoloCorrente.TipoRigo == "O")
                      {
                        ItemArticoloCorrente.IdSottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdOmaggio;
                      }
                      // Lines of type "M" take the scIdOmaggio account instead of scIdMerci.
                      if (ItemArticoloCorrente.TipoRigo == "M")
                      {
                        ItemArticoloCorrente.IdSottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdOmaggio;
                      }
                    }
                  }
                }

                // Runs before pricing, and ListaGiacenze is then passed to CalcoloTotaliArticolo.
                LetturaGiacenze();
                //Calcolo prezzo
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                //Calcolo i totali
                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(
                  ItemCorrente, item, ArticoloCorrente, DocumentoMagazzinoCorrente,
                  ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, false, DGMagazzino);

                //Aggiorno articolo
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(
                  false, item, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, false, DGMagazzino);
                // The order is fixed: the price is computed first, then the line totals, then the
                // article update.
                swaggiorna = true;
              }
            }
          }
        }

        //Cancello righe azzerate
        ItemCorrente.ListaMovimentiArticoli =
          new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0));

        //Aggiorno totali del documento
        if (swaggiorna) CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
      }
    }

    /// <summary>
    /// A failed quantity or price check only moves the focus to that field. Pricing and the line
    /// totals still run afterwards.
    /// </summary>
    public void ConfermaArticolo()
    {
      //Controllo quantità
      if (!ctrQuantita())
      {
        FocusQuantita();
      }
      // calcolo prezzo unitario
      CalcoloPrezzo();
      //Controllo prezzo e coefficente o misura
      if (!ctrPrezzo())
      {
        UCMM.txtPrezzoUnitario.Focus();
      }
      //Calcolo sconti e totale articolo
      CalcoloTotaliArticolo(true, true, true);
    }

    /// <summary>
    /// Aggiorna il prezzo di acquisto
    /// </summary>
    internal void AggiornaPrezzoAcquisto()
    {
      // Divisor that turns a percentage discount into a fraction of the price.
      int anl = 100;

      // Only documents with TipoRichiesta "F" update purchase prices.
      if (DocumentoMagazzinoCorrente.TipoRichiesta != "F") return;

      // The dialog defaults to No, so pressing Enter cancels the update.
      MessageBoxResult result = MessageBox.Show("Confermi l'aggiornamento dei prezzi di acquisto in anagrafica articoli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
      if (result == MessageBoxResult.No)
      {
        return;
      }

      // aggiorna solo i dati dell'articolo
      foreach (var item in ItemCorrente.ListaMovimentiArticoli)
      {
        // Skips lines with no article, lines with any TipoRigo and lines with no price; only plain
        // priced article lines are written back.
        if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdArticolo))
        {
          continue;
        }
        if (!string.IsNullOrEmpty(item.TipoRigo))
        {
          continue;
        }
        if (Libreria.FunzioniNumeriche.IsNullOrZero(item.PrezzoUnitario))
        {
          continue;
        }
        // The discounts are applied in a cascade, and each step is rounded to CifreDecimaliPrezzo.
        // Example: a price of 100 with ScontoImporto 10 gives 90; Sconto01 of 10 removes 9 and
        // gives 81; Sconto02 of 5 removes 4.05 and gives 76.95.
        decimal? prezzonetto = item.PrezzoUnitario;
        if (item.ScontoImporto != null)
        {
          prezzonetto = item.PrezzoUnitario - item.ScontoImporto;
        }
        var sco = item.Sconto01;
        if (sco != null)
        {
          var sc = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(prezzonetto * item.Sconto01 / anl), (int)DGMagazzino.CifreDecimaliPrezzo);
          prezzonetto = prezzonetto - sc;
        }

        sco = item.Sconto02;
        if (sco != null)
        {
          var sc = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(prezzonetto * item.Sconto02 / anl), (int)DGMagazzino.CifreDecimaliPrezzo);
          prezzonetto = prezzonetto - sc;
        }

        sco = item.Sconto03;
        if (sco != null)
        {
          var sc = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(prezzonetto * item.Sconto03 / anl), (int)DGMagazzino.CifreDecimaliPrezzo);
          prezzonetto = prezzonetto - sc;
        }
        // Called once for each qualifying line, so an article that appears on several lines is
        // written once per line, in list order.
        provider.AggiornaPrezzoAcquisto(item.IdArticolo, prezzonetto);
      }

      MessageBox.Show("Fine aggiornamento prezzi acquisto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
    }

    /// <summary>
    /// Imposta l'email quando il registratore di cassa prevede la stampa pdf
    /// </summary>
    internal void ImpostaEmailRT()
    {
      // Acts only when the fiscal printer's data ask for a PDF and no email is set yet; an
      // existing address is kept.
      if (DatiRT != null && DatiRT.swStampaPdf == true && String.IsNullOrEmpty(DatiRT.IndirizzoEmail))
      {
        // The customer's registry email is copied into the printer data, shown in the text box and
        // saved back through AggiornaDatiRT.
        var anagraficacliente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagraficaStampa(CliforCorrente.IdAnagrafica);
        DatiRT.IndirizzoEmail = anagraficacliente.IndirizzoEmail;
        UCMM.txtEmail.Text = DatiRT.IndirizzoEmail;
        LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
      }
    }

    #endregion

    #region Rigo Piede

    /// <summary>
    /// Controllo Ritenuta d'acconto, Enasarco e Enpam
    /// </summary>
    internal void LeggiCertificazione()
    {
      // TotaleCertificazione is cleared first, so when there is no certificate the total stays
      // null. The other amount fields keep their earlier values in that case.
      CertificazioneCorrente = LibreriaMagazzino.MovimentiMagazzino.CalcoloRitenutaAcconto(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, DocumentoMagazzinoCorrente.TipoDocumentoStampa);
      ItemCorrente.TotaleCertificazione = null;
      if (CertificazioneCorrente != null)
      {
        ItemCorrente.RitenutaAcconto = CertificazioneCorrente.RitenutaAcconto;

        // Enasarco goes through ToDecimal here, while the other amounts are copied as they are.
        ItemCorrente.Enasarco = Libreria.FunzioniNumeriche.ToDecimal(CertificazioneCorrente.Enasarco);

        ItemCorrente.ContributoENPAMMensile = CertificazioneCorrente.ContributoENPAMMensile;
        ItemCorrente.ContributoENPAMConguaglio = CertificazioneCorrente.ContributoENPAMConguaglio;

        //Calcolo Totale Certificazione
        ItemCorrente.TotaleCertificazione = Libreria.FunzioniNumeriche.AggiungiValore(ItemCorrente.TotaleCertificazione, CertificazioneCorrente.RitenutaAcconto);
        // The total adds up the withholding, Enasarco and both ENPAM amounts through
        // AggiungiValore.
        ItemCorrente.TotaleCertificazione = Libreria.FunzioniNumeriche.AggiungiValore(ItemCorrente.TotaleCertificazione, CertificazioneCorrente.Enasarco);
        ItemCorrente.TotaleCertificazione = Libreria.FunzioniNumeriche.AggiungiValore(ItemCorrente.TotaleCertificazione, CertificazioneCorrente.ContributoENPAMMensile);
        ItemCorrente.TotaleCertificazione = Libreria.FunzioniNumeriche.AggiungiValore(ItemCorrente.TotaleCertificazione, CertificazioneCorrente.ContributoENPAMConguaglio);

        // The description holds one line per non-zero amount, each with a padded label and two
        // decimals. For example, a withholding of 12.5 becomes "R.A.             : 12.50".
        ItemCorrente.DesccrizioneTotaleCertificazione = String.Empty;
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.RitenutaAcconto))
        {
          ItemCorrente.DesccrizioneTotaleCertificazione += "R.A.             : " + Libreria.FunzioniNumeriche.ToDecimal(CertificazioneCorrente.RitenutaAcconto).ToString("#####0.00") + Environment.NewLine;
        }

        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.Enasarco))
        {
          ItemCorrente.DesccrizioneTotaleCertificazione += "Enasarco         : " + Libreria.FunzioniNumeriche.ToDecimal(CertificazioneCorrente.Enasarco).ToString("#####0.00") + Environment.NewLine;
        }

        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.ContributoENPAMMensile))
        {
          ItemCorrente.DesccrizioneTotaleCertificazione += "ENPAM mensile    : " + Libreria.FunzioniNumeriche.ToDecimal(CertificazioneCorrente.ContributoENPAMMensile).ToString("#####0.00") + Environment.NewLine;
        }

        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.ContributoENPAMConguaglio))
        {
          ItemCorrente.DesccrizioneTotaleCertificazione += "ENPAM conguaglio : " + Libreria.FunzioniNumeriche.ToDecimal(CertificazioneCorrente.ContributoENPAMConguaglio).ToString("#####0.00") + Environment.NewLine;
        }
      }
    }

    /// <summary>
    /// Aggiorna i contributi ENPAM nella testata del documento
    /// </summary>
    internal void AggiornaDocumentoCertificazione()
    {
      // Copies only the two ENPAM amounts. CertificazioneCorrente must not be null, for instance
      // after LeggiCertificazione has found a certificate.
      ItemCorrente.ContributoENPAMMensile = CertificazioneCorrente.ContributoENPAMMensile;
      ItemCorrente.ContributoENPAMConguaglio = CertificazioneCorrente.ContributoENPAMConguaglio;
    }
    /// <summary>
    /// Sets up the footer: the payment caption, the account balances, the package count and the
    /// place field, all depending on the document type.
    /// </summary>
    public  void LoadPiede()
    {
      // Starts from empty balances, so documents whose request type has no C or F still have a
      // balance object to bind to.
      SaldoContabile = new LibreriaContabilita.Model.SaldiContabili();
      // The pattern has no anchors, so it matches any TipoRichiesta that contains a C or an F
      // anywhere.
      if (!Regex.IsMatch((DocumentoMagazzinoCorrente.TipoRichiesta), "[CF]"))
      {
        swTipoRichiesta = Visibility.Hidden;
      }
      else
      {
        if (DocumentoMagazzinoCorrente.TipoRichiesta == "C")
        {
          lblIncassoPagamento = "Incasso";
        }
        else
        {
          lblIncassoPagamento = "Pagamento";
        }
        swTipoRichiesta = Visibility.Visible;
        // Balances cover the document's year for its customer or supplier, up to 31 December of
        // the following year. The cast throws if IdClifor is null.
        SaldoContabile = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(IdAttivita, ItemCorrente.DataDocumento.Year, DocumentoMagazzinoCorrente.TipoRichiesta, (int)ItemCorrente.IdClifor, new DateTime(ItemCorrente.DataDocumento.Year + 1, 12, 31));
        if (DocumentoMagazzinoCorrente.swCalcoloColli == true) LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(ItemCorrente, false);
        // The place fields stay visible only for the DDT and FT document types.
        if (DocumentoMagazzinoCorrente.TipoDocumento != "DDT" && DocumentoMagazzinoCorrente.TipoDocumento != "FT")
        {
          UCMM.lblLuogo.Visibility = Visibility.Hidden;
          UCMM.txtLuogo.Visibility = Visibility.Hidden;
        }
      }
    }
    /// <summary>
    /// Controllo netto a pagare
    /// </summary>
    /// <returns>True || False</returns>
    internal bool ctrNettoPagare()
    {
      decimal? nettodapagare;
      // Payment amounts without a payment type are cleared first, so they are not subtracted below
      // and are not kept on the document.
      if ((ItemCorrente.IdTipoIncasso01 == null))
      {
        ItemCorrente.ImportoIncasso01 = null;
      }
      if ((ItemCorrente.IdTipoIncasso02 == null))
      {
        ItemCorrente.ImportoIncasso02 = null;
      }
      if ((ItemCorrente.IdTipoIncasso03 == null))
      {
        ItemCorrente.ImportoIncasso03 = null;
      }
      if ((ItemCorrente.IdTipoIncasso04 == null))
      {
        ItemCorrente.ImportoIncasso04 = null;
      }
      // Example: a total of 1000 with a withholding of 200 and one payment of 500 leaves 300,
      // which is stored in NettoPagare. Payments of 900 would leave -100, so the method returns
      // false and NettoPagare is left unchanged.
      nettodapagare = ItemCorrente.TotaleDocumento;
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ScontoCassa);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.RitenutaAcconto);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.Enasarco);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ContributoENPAMMensile);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ContributoENPAMConguaglio);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ImportoIncasso01);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ImportoIncasso02);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ImportoIncasso03);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ImportoIncasso04);
      nettodapagare = Libreria.FunzioniNumeriche.SottraiValore(nettodapagare, ItemCorrente.ImportoSplit);

      // A null result compares as false here, so the method then stores null in NettoPagare and
      // returns true.
      if (nettodapagare < 0)
      {
        return false;
      }
      else
      {
        ItemCorrente.NettoPagare = nettodapagare;
        return true;
      }
    }

    #endregion
    /// <summary>
    /// Test stampa documento.
    /// </summary>
    public void AnteprimaDocumentoMagazzino()
    {
      // The line totals are refreshed before printing; the direct print flags are off, so the
      // output is a preview.
      ctrTotaliArticoli();
      swHaccp = false;
      swStampaDiretta = false;
      swStampaDirettaDialog = false;
      StampaDocumento();
    }

    public void StampaDocumentoMagazzino()
    {
      ctrTotaliArticoli();
      swHaccp = false;
      swStampaDiretta = true;
      // Notes whether the document had a number before printing. If it had none, the management
      // page is closed after the print.
      Boolean pernumerazione = true;
      if (String.IsNullOrEmpty(ItemCorrente.NumeroDocumento)) pernumerazione = false;
      StampaDocumento();
      if (!pernumerazione) EsciPageGestione();

    }

    public void SchedaHaccpMagazzino()
    {
      // The HACCP sheet is printed only for "F" documents, or for other documents that have a
      // linked deposit.
      if (DocumentoMagazzinoCorrente == null) return;
      if (DocumentoMagazzinoCorrente.TipoRichiesta != "F" && Libreria.FunzioniNumeriche.IsNullOrZero((int?)ItemCorrente.IdDepositoCollegato)) return;
      swStampaDiretta = false;
      swHaccp = true;
      StampaDocumento();
    }
  }
}
