/*
 * Builds and saves a new transfer movement from rows still waiting to be fulfilled, and picks how
 * the article entry ends. EvasioneDaScarico checks the transfer document type and both depots and
 * asks for article filters. It then saves a header, and for every row that passes the checks it
 * copies the source row from ItemCorrente, reprices it from stock costs and converts it between
 * unit coefficients. It also works out excise and lots, marks the source row fulfilled, and saves
 * the header again with totals. It reads and overwrites class state such as ListaArticoliEvadere,
 * ItemCorrente, ArticoloCorrente, Giacenza and FiltriArticoli, and FineArticoli prints or opens
 * the footer panel depending on the current document type.
 */
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using System;
using GestioneAnagrafica.Model;
using ModelStampe.Stampe.Service.Fatture;
using System.Net.NetworkInformation;
using System.Runtime.Intrinsics.Arm;
using FatturazioneElettronica.Interscambio;
using Microsoft.Office.Interop.Excel;
using static LibreriaMagazzino.TooltipConfig;
using Excel = Microsoft.Office.Interop.Excel;
using FatturazioneElettronica.Archive;
using LibreriaContabilita.Archivi;
using LibreriaMagazzino;
using LibreriaMagazzino.Stampe.Settings;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Creates the movement only when the transfer document type and both depots are set and
        /// the filter dialog is not cancelled; each failed check shows a message and returns before
        /// anything is saved.
        /// </summary>
        internal void EvasioneDaScarico()
        {
            // Each new row gets this value 1 as Quantita and as the quantity for the price
            // calculation, while the amount to move goes into QuantitaImputata.
            var coefficienteCaricoScarico = 1;
            if (IdDocumentoMagazzinoTrasferimento == 0)
            {
                MessageBox.Show("Inserire il tipo documenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FunzioniNumeriche.IsNullOrZero(IdDepositoCarico))
            {
                MessageBox.Show("Inserire deposito di destinazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FunzioniNumeriche.IsNullOrZero(IdDepositoScarico))
            {
                MessageBox.Show("Inserire deposito di provenienza", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }


            FiltriArticoli = new FiltriArticoli();
            
            WPFFiltriArticoli WPFFiltriArticoli = new WPFFiltriArticoli();
            FiltriArticoli = WPFFiltriArticoli.ShowDialog();
            // Only an explicit false result stops here; a null DialogResult carries on with
            // whatever ShowDialog returned as filters.
            if (WPFFiltriArticoli.DialogResult != null && WPFFiltriArticoli.DialogResult == false)
            {
                return;
            }

            
            var ItemAggiorna = new Movimentimagazzino();
            // First throws if no document in ListaDocumentiMagazzino has this Id; the depot
            // lookups below throw the same way when a depot Id is missing from ListaDepositi.
            var DocMagazziniTrasferimento = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoTrasferimento);
            Deposito DepositoAggiorna = new();
            Deposito DepositoCollegato = new();
            // In either branch DepositoAggiorna ends up as the unloading depot and
            // DepositoCollegato as the loading depot.
            if (DocMagazziniTrasferimento.EsistenzaQuantita == "-")
            {
                DepositoAggiorna = ListaDepositi.First(x => x.Id == IdDepositoScarico);
                DepositoCollegato = ListaDepositi.First(x => x.Id == IdDepositoCarico);
            }
            else
            {
                DepositoCollegato = ListaDepositi.First(x => x.Id == IdDepositoCarico);
                DepositoAggiorna = ListaDepositi.First(x => x.Id == IdDepositoScarico);
            }

            ItemAggiorna.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            ItemAggiorna.Sezionale = ItemCorrente.Sezionale;
            ItemAggiorna.IdDocumentiMagazzino = IdDocumentoMagazzinoTrasferimento;
            ItemAggiorna.DataDocumento = DataPassaggio;
            // The number copied from the current document stays only for manual numbering "M"; any
            // other numbering type replaces it below.
            ItemAggiorna.NumeroDocumento = ItemCorrente.NumeroDocumento;
            ItemAggiorna.DataConsegnaMerce = ItemAggiorna.DataDocumento;
            if (DocMagazziniTrasferimento.TipoNumerazione != "M")
            {
                // The numerator code is the alternative numerator's code when one is set, else the
                // document's own code; the same choice picks IdNumeratoreDocumenti further down.
                var cod = DocMagazziniTrasferimento.NumeratoreAlternativo == null ? DocMagazziniTrasferimento.Codice : DocMagazziniTrasferimento.CodiceNumeratoreAlternativo;
                var cod1 = 0;
                // cod1 stays 0 when the depot has no linked activity, so the counter is then read
                // without an activity code.
                if (DepositoAggiorna != null && DepositoAggiorna.IdAziendeAttivita != null)
                {
                    cod1 = (int)DepositoAggiorna.CodiceAttivita;
                }
                // The counter is keyed by company code, activity code, document year and numerator
                // code; a result of 15 with suffix "B" gives the number "15/B".
                int editNumDoc = Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, cod1, ItemAggiorna.DataDocumento.Year, 0, cod, true);
                string NumeroDocumento = editNumDoc.ToString();
                if (!string.IsNullOrEmpty(DocMagazziniTrasferimento.Suffisso)) NumeroDocumento = NumeroDocumento + "/" + DocMagazziniTrasferimento.Suffisso;
                ItemAggiorna.NumeroDocumento = NumeroDocumento;
            }

            ItemAggiorna.IdDeposito = DepositoAggiorna.Id;
            ItemAggiorna.IdDepositoCollegato = DepositoCollegato.Id;
            if (DocMagazziniTrasferimento.NumeratoreAlternativo != null)
                ItemAggiorna.IdNumeratoreDocumenti = (int)DocMagazziniTrasferimento.NumeratoreAlternativo;
            else
                ItemAggiorna.IdNumeratoreDocumenti = DocMagazziniTrasferimento.Id;
 


            // Excise header data are read for the site of the unloading depot before the first
            // save.
            LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(ItemAggiorna, DocMagazziniTrasferimento, DepositoAggiorna.IdSede.ToInt());
            // The header is saved before any row is added, so ItemAggiorna.Id can be given to each
            // new row as bridator parent key. The last call saves it again with the final totals.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemAggiorna, true);
            // The list is replaced after the first save, so only rows added in the loop below end
            // up in the movement.
            ItemAggiorna.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();








            // Counts only rows actually added, so Rigo runs 1, 2, 3 with no gaps even when rows
            // are skipped.
            var indice = 0;

            // Merchandise groups are loaded once and reused by every filter check in the loop.
            ObservableCollection<GruppiMerceologici> GruppiMerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

            foreach (var item in ListaArticoliEvadere)
            {
                // ArticoloCorrente is a class member, so after the loop it holds the last article
                // read, added or not.
                ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.IdArticolo.Value);

                // SW is true when the article's producer, discount categories, group, usual
                // supplier, area, year, end date, type and service type pass the chosen filters.
                bool SW = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, GruppiMerceologici, ArticoloCorrente.IdProduttore, ArticoloCorrente.IdCategoriaScontoAcquisti, ArticoloCorrente.IdCategoriaScontoVendita, ArticoloCorrente.IdGruppoMerce, ArticoloCorrente.IdFornitoreAbituale, ArticoloCorrente.AreaGeografica, ArticoloCorrente.AnnoProduzione, ArticoloCorrente.DataFineUtilizzo, ArticoloCorrente.TipoArticolo, ArticoloCorrente.htlTipoServizio);

                // A row is taken only if it is a goods article "M", has not been fulfilled yet,
                // passes the filters, and sits in the loading depot when the current document's
                // sign is "-", or in the unloading depot when it is "+" or "S".
                if (ArticoloCorrente != null && ArticoloCorrente.TipoArticolo == "M" && ((item.IdDeposito == IdDepositoCarico && DocumentoMagazzinoCorrente.EsistenzaQuantita == "-") || ((item.IdDeposito == IdDepositoScarico && (DocumentoMagazzinoCorrente.EsistenzaQuantita == "+" || DocumentoMagazzinoCorrente.EsistenzaQuantita == "S")))) && SW == true && item.QuantitaEvasa == 0)
                {
                    indice++;
                    Movimentimagazzinoarticoli NuovoItem = new();
                    // The source row is found by Id in the current movement; First throws if it is
                    // not there.
                    var item1 = ItemCorrente.ListaMovimentiArticoli.First(x => x.Id == item.Id);

                    // All values are copied from the source row first, and the identity, links,
                    // numbering and quantities are then overwritten below.
                    GestioneDB.CopiaProprieta(item1, NuovoItem);

                    // Id 0 makes the row save as a new record under the header saved earlier.
                    NuovoItem.Id = 0;
                    NuovoItem.IdMovimentoMagazzino = ItemAggiorna.Id;
                    NuovoItem.IdDocumentoMagazzino = ItemAggiorna.IdDocumentiMagazzino;
                    NuovoItem.Rigo = indice;
                    if (DocumentoMagazzinoCorrente.EsistenzaQuantita == "-")
                        NuovoItem.IdDeposito = ItemAggiorna.IdDeposito;
                    else
                        NuovoItem.IdDeposito = DepositoAggiorna.Id;

                    NuovoItem.IdArticolo = ArticoloCorrente.Id;
                    NuovoItem.Quantita = coefficienteCaricoScarico;
                    NuovoItem.QuantitaImputata = item.QuantitaEvadere;
                    // The source row is marked fulfilled in memory, so a later run skips it
                    // through the QuantitaEvasa == 0 check.
                    item.QuantitaEvasa = item.QuantitaEvadere.ToDecimal();





                    ItemAggiorna.ListaMovimentiArticoli.Add(NuovoItem);
                    bool SwCambioCollegato = false;
                    bool SwMagazzinoOrigine = false;
                    // Sets the new row's unit coefficient for the transfer document, which the
                    // three conversions below compare against the source row's coefficient.
                    LibreriaMagazzino.MovimentiMagazzino.coefficienteUnitaMisura(ArticoloCorrente, DocMagazziniTrasferimento, NuovoItem, ref SwCambioCollegato, ref SwMagazzinoOrigine);

                    // Stock and bridator costs are read for the target depot up to the document date,
                    // within the document's year and section, and they feed the cost-based price.
                    Giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze((int)NuovoItem.IdArticolo, (int)NuovoItem.IdDeposito, ItemAggiorna.DataDocumento.Year, (short)ItemAggiorna.Sezionale, new DateTime(ItemAggiorna.DataDocumento.Year, 12, 31), ItemAggiorna.DataDocumento, DGMagazzino);

                    // The price request has no customer, list or discounts, only stock costs, so
                    // the transfer document's OrdineCalcoloPrezzo decides which cost becomes the
                    // price.
                    var calcoloPrezzi = new CalcoloPrezzi
                    {
                        IdCliente = 0,
                        Listino = null,
                        IdArticolo = (int)NuovoItem.IdArticolo,
                        DataDocumento = ItemAggiorna.DataDocumento,
                        Quantita = (decimal)NuovoItem.Quantita,
                        IdCategoria = null,
                        IdProduttore = null,
                        IdUnitaMisura = 0,
                        CostoUltimo = Giacenza.CostoUltimo,
                        CostoMedio = Giacenza.CarichiMedia,
                        CostoMedioInterno = Giacenza.CarichiPassaggiMedia,
                        CostoMedioIniziale = Giacenza.InizialeMedia,
                        CostoMedioPonderato = Giacenza.Cmp,
                        TipoCalcolo = string.Empty,
                        Prezzo = 0,
                        Sconto01 = null,
                        Sconto02 = null,
                        Sconto03 = null,
                        ScontoImporto = null,
                        QuantitaPromozione = 0,
                        QuantitaSconto = 0,
                        TipoSconto = null,
                        OrdineCalcoloPrezzo = DocMagazziniTrasferimento.OrdineCalcoloPrezzo
                    };


                    calcoloPrezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcoloPrezzi, DGMagazzino);
                    NuovoItem.PrezzoUnitarioImputato = calcoloPrezzi.Prezzo;


                    // Source has a coefficient and the new row has none: coefficient 6, quantity 2
                    // and price 30 become quantity 12 and price 5, rounded to the configured
                    // decimals.
                    if (NuovoItem.CoefficienteCaricoScarico.IsNullOrZero() && !item1.CoefficienteCaricoScarico.IsNullOrZero())
                    {
                        NuovoItem.QuantitaImputata = (NuovoItem.QuantitaImputata * item1.CoefficienteCaricoScarico).Value.Arrotonda((int)DGMagazzino.CifreDecimaliQuantita);
                        NuovoItem.PrezzoUnitarioImputato = (NuovoItem.PrezzoUnitarioImputato / item1.CoefficienteCaricoScarico).Value.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo);
                    }

                    // Both coefficients set and different: the ratio is source over new, so 12
                    // over 6 gives 2, and quantity 3 with price 10 becomes quantity 6 with price
                    // 5. Equal coefficients, or both zero, leave the values unchanged.
                    if (!NuovoItem.CoefficienteCaricoScarico.IsNullOrZero() && !item1.CoefficienteCaricoScarico.IsNullOrZero() == true && item1.CoefficienteCaricoScarico != NuovoItem.CoefficienteCaricoScarico)
                    {
                        var CalcPrezzo = item1.CoefficienteCaricoScarico / NuovoItem.CoefficienteCaricoScarico;
                        NuovoItem.QuantitaImputata = (NuovoItem.QuantitaImputata * CalcPrezzo).Value.Arrotonda((int)DGMagazzino.CifreDecimaliQuantita);
                        NuovoItem.PrezzoUnitarioImputato = (NuovoItem.PrezzoUnitarioImputato / CalcPrezzo).Value.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo);
                    }

                    // Only the new row has a coefficient: coefficient 4 turns quantity 8 into 2
                    // and price 5 into 20.
                    if (!NuovoItem.CoefficienteCaricoScarico.IsNullOrZero() && item1.CoefficienteCaricoScarico.IsNullOrZero())
                    {
                        NuovoItem.QuantitaImputata = (NuovoItem.QuantitaImputata / NuovoItem.CoefficienteCaricoScarico).Value.Arrotonda((int)DGMagazzino.CifreDecimaliQuantita);
                        NuovoItem.PrezzoUnitarioImputato = (NuovoItem.PrezzoUnitarioImputato * NuovoItem.CoefficienteCaricoScarico).Value.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo);
                    }


                    // The row's other quantities are derived from the converted QuantitaImputata
                    // before excise and amounts are computed from them.
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(NuovoItem.QuantitaImputata, NuovoItem, DGMagazzino);
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemAggiorna.DataDocumento, ItemAggiorna.utifRegistro, NuovoItem, ArticoloCorrente, DocMagazziniTrasferimento, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(NuovoItem, ArticoloCorrente, DocMagazziniTrasferimento.TipoRichiesta, DGMagazzino);
                    // The swCoefficiente and swMisura flags are class members, not values set in
                    // this method.
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, NuovoItem, ItemAggiorna, DocMagazziniTrasferimento, swCoefficiente, swMisura, true, DGMagazzino);

                    // Lots are handled per row after the row is complete, with the new header and
                    // the transfer document.
                    GestioneLotti(ItemAggiorna, NuovoItem, DocMagazziniTrasferimento, true);
                }
            }

            // Totals are worked out in both places before the final save of the header with bridator
            // rows.
            CalcoloTotaleDocumento(DocMagazziniTrasferimento, ItemAggiorna);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ItemAggiorna);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemAggiorna, false);
        }



        /// <summary>
        /// Prints directly for type "CO", or for "FT" with print type "RC"; any other "FT" or
        /// document type opens the footer panel instead.
        /// </summary>
        internal void FineArticoli()
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                StampaDocumento();
            }
            else
            {
                PannelloPiede();
            }
        }
    }
}
