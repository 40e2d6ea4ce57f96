/*
 * Validates and prepares the current article row of a warehouse movement document and then moves
 * keyboard focus to the next field to fill. CrtArticolo handles a row picked from the article
 * master: it sets defaults, runs blocking or confirm-only checks, loads prices through the shared
 * library and sets the deposit and sottoconto flags. ctrExtemport prepares a free-text row from
 * its description alone, and ctrNote links a row to an annotation whose text matches.
 * ctrUnitaMisura reacts to a change of unit against a cloned snapshot of the row. All of them
 * share the view-model's current article, row, header and document, plus IdArticoloPrecedente and
 * the sw visibility flags. CrtArticolo sets ArticoloTaglie before its own path reaches
 * FocusQuantita, which reads it.
 */
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using MovimentiMagazzino.Commands;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Documenti = MovimentiMagazzino.Model.Documenti;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns false when there is no article, when a blocking check fails or when the user
        /// answers No; otherwise it returns whatever QuantitaNegativa(false) gives, so a valid
        /// article can still yield false.
        /// </summary>
        internal bool CrtArticolo()
        {
            int quantita = 1;
            if (ArticoloCorrente == null) return false;
            // Called with an empty text before the checks, each of which may post its own message
            // through the same method.
            VisualizzaMessaggio(string.Empty, "A", "");

            #region documenti di carico
            // Runs when the article differs from the last one loaded, or none was loaded yet; if
            // both ids are null the first test is false and the second one lets the block run.
            // Quantities restart at 1, and measures, prices, discounts and totals are cleared so
            // the previous article's values do not carry over.
            if (IdArticoloPrecedente != ItemArticoloCorrente.IdArticolo || IdArticoloPrecedente == null)
            {
                // The preferred deposit is copied only when the document header has no deposit;
                // the warning below is informational and does not stop the flow.
                if (ArticoloCorrente.IdDepositoPreferenziale != null && ItemCorrente.IdDeposito == null) ItemArticoloCorrente.IdDeposito = ArticoloCorrente.IdDepositoPreferenziale;
                if (DGMagazzino.swPresenzaDepositoPredefinito == true && ArticoloCorrente.IdDepositoPreferenziale != null && ItemArticoloCorrente.IdDeposito != ArticoloCorrente.IdDepositoPreferenziale)
                    System.Windows.MessageBox.Show("Deposito diverso da deposito preferenziale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                // The row keeps its own unit if it has one, else it takes the article's base unit;
                // the unit choice list is rebuilt from the article's units.
                int? IdUnitaItem = ArticoloCorrente.IdUnitaMisura;
                if (ItemArticoloCorrente.IdUnitaMisura != null) IdUnitaItem = ItemArticoloCorrente.IdUnitaMisura;
                ListaUM = new ObservableCollection<Articoliunitamisure>(ArticoloCorrente.ListaUnitaMisure);
                ItemArticoloCorrente.IdUnitaMisura = IdUnitaItem;
                ItemArticoloCorrente.QuantitaImputata = quantita;
                ItemArticoloCorrente.Quantita = quantita;
                ItemArticoloCorrente.QuantitaMisura01 = null;
                ItemArticoloCorrente.QuantitaMisura02 = null;
                ItemArticoloCorrente.QuantitaMisura03 = null;
                ItemArticoloCorrente.PrezzoUnitario = null;
                ItemArticoloCorrente.PrezzoUnitarioImputato = null;
                ItemArticoloCorrente.Sconto01 = null;
                ItemArticoloCorrente.Sconto02 = null;
                ItemArticoloCorrente.Sconto03 = null;
                ItemArticoloCorrente.ScontoImporto = null;
                ItemArticoloCorrente.TotaleImponibile = null;
                ItemArticoloCorrente.TotaleImposta = null;
                ItemArticoloCorrente.Totale = null;
            }
            // If the row's unit is not among this article's units, for example a unit left over
            // from the previous article, it falls back to the article's base unit.
            if (ArticoloCorrente.ListaUnitaMisure.FirstOrDefault(x => x.IdUnitaMisure == ItemArticoloCorrente.IdUnitaMisura) == null) ItemArticoloCorrente.IdUnitaMisura = ArticoloCorrente.IdUnitaMisura;
            // A deposit on the header fills the row only when the row still has none.
            if (ItemCorrente.IdDeposito != null && ItemArticoloCorrente.IdDeposito == null) ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
            #endregion

            LetturaGiacenze();

            #region documenti di scarico

            // An article is obsolete when its end-of-use date is before the document date; the
            // blocking flag turns this into a hard stop, otherwise the user must confirm and the
            // default answer is No.
            if (ArticoloCorrente.DataFineUtilizzo != null && ArticoloCorrente.DataFineUtilizzo < ItemCorrente.DataDocumento)
            {
                if (DGMagazzino.swBloccoArticoliFineUtilizzo == true)
                {
                    VisualizzaMessaggio("Articolo obsoleto", "A", "E");
                    return false;
                }
                else
                {
                    MessageBoxResult result = MessageBox.Show("Articolo obsoleto. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (result == MessageBoxResult.No) return false;
                }
            }

            // For "C" documents, an article with a fito registration number needs an authorised
            // customer with number, dates, issuing body and authorised subject all filled in.
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "C")
            {
                // articolo soggetto a fitofarmaci obbligo dati autorizzazione
                if (ArticoloCorrente.FitoNumeroRegistrazione != null)
                {
                    if (CliforCorrente.fitoNumeroAutorizzazione == null)
                    {
                        VisualizzaMessaggio("Cliente non autorizzato all'acquisto DI FITOFARMACI", "A", "E");
                        return false;
                    }
                    else
                    {
                        if (CliforCorrente.fitoNumeroAutorizzazione == null
                            || (CliforCorrente.fitoDataAutorizzazione == null || CliforCorrente.FitoDataScadenzaAutorizzazione == null)
                            || string.IsNullOrEmpty(CliforCorrente.fitoEnteAutorizzazione) || CliforCorrente.FitoIdSoggettoAutorizzato == null)
                        {
                            VisualizzaMessaggio("Dati autorizzazione FITOFARMACI su cliente incompleti", "A", "E");
                            return false;
                        }
                    }
                }
            }

            // A duplicate only raises a "W" message naming the first other row that holds the same
            // article; the method goes on.
            if (DocumentoMagazzinoCorrente.swArticoloDuplicato == true)
            {
                if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == ArticoloCorrente.Id && x.Id != ItemArticoloCorrente.Id).Count() > 0)
                {
                    int riga = ItemCorrente.ListaMovimentiArticoli.First(x => x.IdArticolo == ArticoloCorrente.Id && x.Id != ItemArticoloCorrente.Id).Rigo;
                    VisualizzaMessaggio("Articolo già esistente al rigo " + riga, "A", "W");
                }
            }

            // controllo articolo risorsa
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && ItemCorrente.IdClifor != null && ArticoloCorrente != null)
            {
                // The cast of IdClifor relies on the null test in the condition above; the prompt
                // appears only for rows not yet saved (Id 0).
                CtrRicambi ctrpezzo = provider.CtrRicambi(ArticoloCorrente.Id, (int)ItemCorrente.IdClifor);
                if (ctrpezzo != null && ItemArticoloCorrente.Id == 0) // solo in creazione
                {
                    // With no alternative code the prompt is generic; otherwise it names the code
                    // and description that can be sold instead.
                    if (String.IsNullOrEmpty(ctrpezzo.Codice))
                    {
                        MessageBoxResult result = System.Windows.MessageBox.Show($"ATTENZIONE. Articolo non vendibile. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                        if (result == MessageBoxResult.No) return false;
                    }
                    else
                    {
                        MessageBoxResult result = System.Windows.MessageBox.Show($"ATTENZIONE. Articolo non vendibile. Vendibile {ctrpezzo.Codice}-{ctrpezzo.Descrizione}" + " Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                        if (result == MessageBoxResult.No) return false;
                    }
                }
            }


            // ricerca articoli sostitutivi all'articolo in caso di disponibilita inferiore a zero
            if (ListaGiacenze != null && ListaGiacenze.Count() > 0 && ItemArticoloCorrente.IdArticolo != null && ItemArticoloCorrente.IdArticolo != 0)
            {
                GiacenzeCalcolo giacenza = ListaGiacenze.First();
                if (giacenza.Disponibilita <= 0)
                {
                    int articoli = provider.LeggiSostitutivi((int)ItemArticoloCorrente.IdArticolo).Count();
                    if (articoli > 0)
                    {
                        MessageBoxResult result = System.Windows.MessageBox.Show($"Esistono articoli con cui sostituire. Vuoi vederli? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                        if (result == MessageBoxResult.Yes)
                            RicercaArticoloSostitutivi();
                    }
                }
            }
            #endregion

            // parametri visibilità di unità di misura e coefficiente e eventuali focus
            if (ArticoloCorrente.ListaUnitaMisure == null || ArticoloCorrente.ListaUnitaMisure.Count == 1) swUnitaMisura = false; else swUnitaMisura = true;

            // Locals are passed by ref and then copied, because C# cannot pass properties as ref
            // arguments.
            bool swCoefficienteTemp = false;
            bool swMisuraTemp = false;
            LibreriaMagazzino.MovimentiMagazzino.coefficienteUnitaMisura(ArticoloCorrente, DocumentoMagazzinoCorrente, ItemArticoloCorrente, ref swCoefficienteTemp, ref swMisuraTemp);
            swCoefficiente = swCoefficienteTemp;
            swMisura = swMisuraTemp;

            // ArticoloTaglie is stored here for FocusQuantita to read later.
            LetturaDatiArticoloAccise();
            ArticoloTaglie = TaglieColori.ArticoliTaglie(ArticoloCorrente.Id);

            #region Caricare Articolo
            // The exemption ceiling applies only to a saved customer (Id not 0) with a non-zero
            // exemption amount.
            decimal? EsenzioneIva = null;
            if (CliforCorrente != null && CliforCorrente.Id != 0 && CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero() == false) EsenzioneIva = CliforCorrente.ImportoEsenzioneIVA;

            // The first load of a new article uses the overload that takes the coefficient and
            // measure flags; recording the id here makes the next call for the same article take
            // the shorter overload.
            if (IdArticoloPrecedente != ItemArticoloCorrente.IdArticolo || IdArticoloPrecedente == null)
            {
                IdArticoloPrecedente = ItemArticoloCorrente.IdArticolo;
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, EsenzioneIva);
            }
            else
            {
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, EsenzioneIva);
            }
            #endregion

            #region gestione deposito r sottoconto
            // This flag drives both the deposit and sottoconto handling below and the method's
            // return value.
            bool swScontroValori = QuantitaNegativa(false);
            #endregion

            ArticoloUC(false);

            #region gestione deposito r sottoconto
            // Both deposit tests reduce to no current deposit and a document type other than "PR".
            // When the row also lacks a deposit, the global default is assigned and focus goes to
            // the deposit combo; otherwise it goes to quantity.
            if (swScontroValori == true)
            {
                swDeposito = false;
                swSottoconto = true;
                if (ItemArticoloCorrente.IdDeposito == null && DepositoCorrente == null && DocumentoMagazzinoCorrente.TipoDocumento != "PR") swDeposito = true;
                if (DepositoCorrente == null && DocumentoMagazzinoCorrente.TipoDocumento != "PR") swDeposito = true;
                if (ItemArticoloCorrente.IdDeposito == null && DepositoCorrente == null && DocumentoMagazzinoCorrente.TipoDocumento != "PR")
                {
                    ItemArticoloCorrente.IdDeposito = InfoGlobali.IdDepositoPredefinito;
                    UCMM.btnDeposito.Visibility = Visibility.Collapsed;
                    UCMM.cboDeposito.Focus();
                }
                else
                {
                    FocusQuantita();
                }
            }
            #endregion

            return (swScontroValori);
        }


        /// <summary>
        /// Prepares a free-text row; it returns false only when the description is empty and true
        /// otherwise, after filling unit, VAT code, sottoconto and quantity where they are missing.
        /// </summary>
        internal bool ctrExtemport()
        {
            int quantita = 1;
            if (String.IsNullOrEmpty(ItemArticoloCorrente.DescrizioneRigo)) return false;
            // A missing unit takes the first entry of the unit list, and a missing VAT code takes
            // the default article VAT code.
            if (ItemArticoloCorrente.IdUnitaMisura.IsNullOrZero()) ItemArticoloCorrente.IdUnitaMisura = ListaUnitaMisure.First().Id;
            if (string.IsNullOrEmpty(ItemArticoloCorrente.CodiceIva)) ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli;
            // With an exemption code on the header and a ceiling on the customer, the code is
            // applied only while the used amount is null, zero or below the ceiling: ceiling 10000
            // and used 7000 applies it, used 12000 keeps the current code. With no ceiling it is
            // applied directly.
            if (string.IsNullOrEmpty(ItemCorrente.EsenzioneIva) == false)
            {
                decimal? EsenzioneIva = null;
                if (CliforCorrente != null && CliforCorrente.Id != 0 && CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero() == false) EsenzioneIva = CliforCorrente.ImportoEsenzioneIVA;
                if (EsenzioneIva.IsNullOrZero() == false && ItemCorrente.IdClifor.IsNullOrZero() == false)
                {
                    decimal? valore = LibreriaMagazzino.MovimentiMagazzino.LeggiUtilizzoIntento((int)ItemCorrente.IdClifor);
                    if (valore.IsNullOrZero() || valore < EsenzioneIva)
                    {
                        ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;
                    }
                }
                else
                {
                    ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;
                }
            }
            // Sales ("C") take the customer's revenue sottoconto and purchases ("F") its cost
            // sottoconto; a value of 0 is treated as not set.
            if (ItemCorrente.IdClifor.IsNullOrZero() == false)
            {
                switch (DocumentoMagazzinoCorrente.TipoRichiesta)
                {
                    case "C": // documenti di vendita
                        if (CliforCorrente.IdSottocontoRicavo != 0)
                        {
                            ItemArticoloCorrente.IdSottoconto = CliforCorrente.IdSottocontoRicavo;
                        }
                        break;
                    case "F": // documenti di acquisto
                        if (CliforCorrente.IdSottocontoCosto != 0)
                        {
                            ItemArticoloCorrente.IdSottoconto = CliforCorrente.IdSottocontoCosto;
                        }
                        break;
                }
            }
            // Purchases match lines of type "A", any other request type matches "V"; the line's
            // goods sottoconto is used only if the row still has none.
            string tipolinea = DocumentoMagazzinoCorrente.TipoRichiesta == "F" ? "A" : "V";
            if (ItemArticoloCorrente.IdSottoconto.IsNullOrZero() && DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti.IsNullOrZero() == false && ListaLineaVenditaAcquisti.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti) != null) ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdMerci;
            // An existing quantity is kept; only a null one becomes 1.
            if (ItemArticoloCorrente.QuantitaImputata == null) ItemArticoloCorrente.QuantitaImputata = quantita;
            // The unit combo is enabled and focused because a free-text row has no article to
            // supply a unit.
            swUnitaMisura = true;
            UCMM.btnUM.Visibility = Visibility.Collapsed;
            UCMM.cmbUnitaMisure.IsEnabled = true;
            UCMM.cmbUnitaMisure.Focus();
            return true;
        }

        /// <summary>
        /// Exact text match on the description sets the annotation id, taking the first match on
        /// duplicates; with no match the link is cleared.
        /// </summary>
        internal void ctrNote()
        {
            Annotazioni note = ListaNote.FirstOrDefault(x => x.Descrizione == ItemArticoloCorrente.DescrizioneRigo);
            if (note != null) ItemArticoloCorrente.IdAnnotazioni = note.Id; else ItemArticoloCorrente.IdAnnotazioni = null;
        }


        /// <summary>
        /// The first call only stores a cloned snapshot. Later calls act when the unit differs from
        /// the snapshot on rows whose type is not "E", and they clear prices and totals even if the
        /// new unit is null. The snapshot's unit is then updated so the same change does not fire
        /// twice.
        /// </summary>
        internal void ctrUnitaMisura()
        {
            if (ItemArticoloCorrentePrecedente != null)
            {
                if (ItemArticoloCorrente.IdUnitaMisura != ItemArticoloCorrentePrecedente.IdUnitaMisura && ItemArticoloCorrente.TipoRigo != "E")
                {
                    if (ItemArticoloCorrente.IdUnitaMisura != null)
                    {
                        bool swCoefficienteTemp = false;
                        bool swMisuraTemp = false;
                        LibreriaMagazzino.MovimentiMagazzino.coefficienteUnitaMisura(ArticoloCorrente, DocumentoMagazzinoCorrente, ItemArticoloCorrente, ref swCoefficienteTemp, ref swMisuraTemp);
                        swCoefficiente = swCoefficienteTemp;
                        swMisura = swMisuraTemp;
                        // A unit that needs a coefficient sends focus to the coefficient box,
                        // otherwise focus goes to quantity.
                        if (swCoefficiente == true)
                        {
                            UCMM.btnCoefficiente.Visibility = Visibility.Collapsed;
                            UCMM.txtCoefficiente.Focus();
                        }
                        else
                        {
                            FocusQuantita();
                        }
                    }
                    ItemArticoloCorrente.PrezzoUnitario = null;
                    ItemArticoloCorrente.PrezzoUnitarioImputato = null;
                    ItemArticoloCorrente.TotaleImponibile = null;
                    ItemArticoloCorrente.TotaleImposta = null;
                    ItemArticoloCorrente.Totale = null;
                    ItemArticoloCorrentePrecedente.IdUnitaMisura = ItemArticoloCorrente.IdUnitaMisura;
                }
            }
            else
            {
                ItemArticoloCorrentePrecedente = ItemArticoloCorrente.Clone() as Movimentimagazzinoarticoli;
            }
        }

        /// <summary>
        /// Clears the size and colour movements, then opens the size and colour grid only in debug
        /// mode or when the module check passes for today, and only if the article has both sizes
        /// and colours; focus ends on quantity either way.
        /// </summary>
        internal void FocusQuantita()
        {
            ItemArticoloCorrente.ListaMovimentiTC = null;
            if ((InfoGlobali.ModalitaDebug == true || Varie.controlloattivazionemodulo(79, DateTime.Today) == true) && (ArticoloTaglie != null && ArticoloTaglie.ListaTaglie != null && ArticoloTaglie.ListaTaglie.Count() != 0 && ArticoloTaglie.ListaColori != null && ArticoloTaglie.ListaColori.Count() != 0))
            {
                GestioneTaglieColori();
                UCMM.txtQuantita.Focus();
            }
            else
            {
                UCMM.txtQuantita.Focus();
            }
        }
    }
}
