/*
 * Lets the user move the still-open quantities of a warehouse movement into a new or an existing
 * transfer movement. TrasferimentoArticoli works out how much of each row of ItemCorrente is still
 * open and fills ListaArticoliEvadere. It preselects the document type and depot when only one
 * candidate exists, sets the passage date and opens one of two dialogs. Both dialogs are built
 * with this instance, so they read and write its public properties. QuantitaDaEvadere and
 * QuantitaDaTrasferire store each row's chosen amount in QuantitaEvasa. EvasioneTrasferimento then
 * validates the choices, creates or reopens the target movement, writes one row per selected item
 * with unit-coefficient conversions, and saves the totals.
 */
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Classi;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Data access for this view model; it must be assigned before TrasferimentoArticoli or
        /// EvasioneTrasferimento runs, as both call it.
        /// </summary>
        private MovimentiMagazzinoProvider provider;

        /// <summary>
        /// Warehouse settings; EvasioneTrasferimento reads its price and quantity decimal places
        /// for every rounding, so it must be set before that call.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }

        /// <summary>
        /// Source movement whose rows are transferred; its rows are looked up again by Id when the
        /// new rows are written.
        /// </summary>
        public Movimentimagazzino ItemCorrente { get; set; }
        public Documentimagazzino DocumentoMagazzinoCorrente { get; set; }
        public int CodiceAttivita { get; set; }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        /// <summary>
        /// Transfer candidates built by TrasferimentoArticoli: document types that have a
        /// DocumentoCollegato, and all depots.
        /// </summary>
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzinoTrasferimento { get; set; }
        public ObservableCollection<Deposito> ListaDepositiTrasferimento { get; set; }
        /// <summary>
        /// Chosen transfer document type; zero means none chosen and makes EvasioneTrasferimento
        /// refuse to run.
        /// </summary>
        public int IdDocumentoMagazzinoTrasferimento { get; set; }
        /// <summary>
        /// Destination depot; EvasioneTrasferimento's depot swap decides whether it becomes the
        /// loading or the unloading side.
        /// </summary>
        public int? IdDepositoTrasferimento { get; set; }
        /// <summary>
        /// Optional number of an existing transfer to extend; TrasferimentoArticoli clears it, and
        /// when it is left empty a fresh number is generated.
        /// </summary>
        public string NumeroDocumentoTrasferimento { get; set; }

        // CARICO E SCARICO PER INTERNAZIONALIZZAZIONE

        public int? IdAppaltoCommessaPassaggio { get; set; }
        /// <summary>
        /// With IdAppaltoCommessaPassaggio and IdCentroCostoPassaggio, copied onto the header of a
        /// newly created transfer; TrasferimentoArticoli nulls all three only for TipoRichiesta "F"
        /// or "C".
        /// </summary>
        public int? IdCantierePassaggio { get; set; }
        public int? IdCentroCostoPassaggio { get; set; }
        /// <summary>
        /// Date given to a newly created transfer: the source date for "F"/"C", otherwise the next
        /// day.
        /// </summary>
        public DateTime DataPassaggio { get; set; }
        /// <summary>
        /// Set only on the non-"F"/"C" path, where it mirrors IdDocumentoMagazzinoTrasferimento.
        /// </summary>
        public int IdDocumentoMagazzinoPassaggio { get; set; }


        /// <summary>
        /// Overwritten for each written row in EvasioneTrasferimento before the coefficient setup
        /// reads it.
        /// </summary>
        public Articoli ArticoloCorrente { get; set; }

        /// <summary>
        /// Both flags are passed unchanged to AggiornaArticolo for every written row.
        /// </summary>
        public bool swCoefficiente { get; set; } = false;
        public bool swMisura { get; set; } = false;
        /// <summary>
        /// Rows still open on ItemCorrente; QuantitaEvasa holds the user's chosen amount and
        /// QuantitaEvadere the remaining one.
        /// </summary>
        public ObservableCollection<ArticoliEvadere> ListaArticoliEvadere { get; set; }

        /// <summary>
        /// Last position of the quantity prompt, fed back to it so the next prompt of
        /// QuantitaDaEvadere starts where the previous one left it.
        /// </summary>
        public double MarginLeft { get; set; }
        public double MarginTop { get; set; }

        /// <summary>
        /// Asks for the quantity to release on one row and returns true only when a value was
        /// accepted into QuantitaEvasa.
        /// </summary>
        internal bool QuantitaDaEvadere(ArticoliEvadere articoloselezionato)
        {
            // A row not yet touched is prefilled with its whole remaining quantity, so the prompt
            // opens on that value.
            if (articoloselezionato.QuantitaEvasa == 0)
            {
                articoloselezionato.QuantitaEvasa = articoloselezionato.QuantitaEvadere.Value;
            }

            // Locals are needed because properties cannot be passed by ref; the values the prompt
            // returns are copied back below.
            double MarginLeftdiLavoro = MarginLeft;
            double MarginTopdiLavoro = MarginTop;
            var Quantita = VarieMagazzino.InputDecimali("Quantità da evadere " + articoloselezionato.DescrizioneMovimento, articoloselezionato.QuantitaEvasa, 5, 5, ref MarginLeftdiLavoro, ref MarginTopdiLavoro);

            MarginLeft = MarginLeftdiLavoro;
            MarginTop = MarginTopdiLavoro;

            // Cancelling the prompt clears the row, so a cancelled row counts as unselected for a
            // partial ("P") release.
            if (!Quantita.HasValue)
            {
                articoloselezionato.QuantitaEvasa = 0;
                return false;
            }

            // Over-delivery is allowed only after confirmation; on "No" QuantitaEvasa keeps the
            // value it held before the prompt, prefill included.
            if (Quantita > articoloselezionato.QuantitaEvadere)
            {
                if(MessageBox.Show("Quantità scaricata maggiore quantità ordinata. Confermi? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.No)
                {
                    return false;
                }
            }

            articoloselezionato.QuantitaEvasa = Quantita.Value;

            return true;
        }

        /// <summary>
        /// Prepares a transfer from ItemCorrente and opens the dialog in which the user picks
        /// quantities and starts EvasioneTrasferimento.
        /// </summary>
        public void TrasferimentoArticoli()
        {

            // Nothing happens without a current document type, or when that type already has a
            // non-zero DocumentoCollegato.
            if (DocumentoMagazzinoCorrente == null || !Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.DocumentoCollegato))
            {
                return;
            }
            // The list is rebuilt on every call, so earlier selections are discarded.
            ListaArticoliEvadere = new ObservableCollection<ArticoliEvadere>();
            ArticoliEvadere articoloevadere = new ArticoliEvadere();
            // Saved rows (Id not zero) that carry an article are the only ones considered.
            foreach (var articolidocumenti in ItemCorrente.ListaMovimentiArticoli)
            {
                if (articolidocumenti.Id != 0 && !Libreria.FunzioniNumeriche.IsNullOrZero(articolidocumenti.IdArticolo))
                {
                    // Quantity already loaded against this movement and article; it is subtracted
                    // from the row quantity below.
                    var QuantitaCarico = provider.LeggiPdCarico(ItemCorrente.Id, articolidocumenti.IdArticolo.Value);
                    articoloevadere = new ArticoliEvadere();
                    Libreria.GestioneDB.CopiaProprieta(articolidocumenti, articoloevadere);
                    Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articolidocumenti.IdArticolo.Value);
                    // The description shows the producer only when the article has one, e.g. code,
                    // producer, then description separated by spaces.
                    if (articolo.IdProduttore.HasValue)
                        articoloevadere.DescrizioneMovimento = articolo.Codice.Trim() + " " + articolo.Produttore.Trim() + " " + articolo.Descrizione.Trim();
                    else
                        articoloevadere.DescrizioneMovimento = articolo.Codice.Trim() + " " + articolo.Descrizione.Trim();
                    // Remaining quantity: a row of 10 with 4 already loaded gives 6 to release.
                    articoloevadere.QuantitaEvadere = articolidocumenti.Quantita - Libreria.FunzioniNumeriche.ToDecimal(QuantitaCarico);
                    articoloevadere.QuantitaEvasa = 0;
                    // Rows with nothing left to release are not listed.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(articoloevadere.QuantitaEvadere))
                        ListaArticoliEvadere.Add(articoloevadere);
                }
            }

            // Only document types that carry a DocumentoCollegato can act as the transfer
            // document.
            ListaDocumentiMagazzinoTrasferimento = new ObservableCollection<Documentimagazzino>(ListaDocumentiMagazzino.Where(x => x.DocumentoCollegato.HasValue));
            ListaDepositiTrasferimento = new ObservableCollection<Deposito>(ListaDepositi);

            if (ListaDocumentiMagazzinoTrasferimento == null || ListaDepositiTrasferimento == null)
            {
                MessageBox.Show("Mancanza di ulteriore deposito o documento di passaggio");
            }
            else
            {
                // A single candidate is preselected so the user need not choose it.
                if (ListaDocumentiMagazzinoTrasferimento.Count() == 1)
                    IdDocumentoMagazzinoTrasferimento = ListaDocumentiMagazzinoTrasferimento.First().Id;

                if (ListaDepositiTrasferimento.Count() == 1)
                    IdDepositoTrasferimento = ListaDepositiTrasferimento.First().Id;

                // Starting with no number means EvasioneTrasferimento creates a new movement
                // unless the user types one.
                NumeroDocumentoTrasferimento = string.Empty;

                //Passaggio su internazionalizzazione dove servono 2 ulteriori passaggi di campi.
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "F" || DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                {
                    // For "F"/"C" the passage keeps the source date and starts with no job, site
                    // or cost centre, which the transfer dialog can then fill.
                    DataPassaggio = ItemCorrente.DataDocumento;

                    IdAppaltoCommessaPassaggio = null;
                    IdCantierePassaggio = null;
                    IdCentroCostoPassaggio = null;

                    // The dialog is modal, so this method returns only after the user closes it.
                    WPFMovimentiMagazzinoArticoliTrasferimento wPFMovimentiMagazzinoArticoliTrasferimento = new WPFMovimentiMagazzinoArticoliTrasferimento(this);
                    wPFMovimentiMagazzinoArticoliTrasferimento.ShowDialog();
                }
                else
                {
                    // In the other case the passage is dated one day after the source document and
                    // takes the chosen transfer document as bridator passage type.
                    DataPassaggio = ItemCorrente.DataDocumento.AddDays(1);
                    IdDocumentoMagazzinoPassaggio = IdDocumentoMagazzinoTrasferimento;
                    WPFMovimentiMagazzinoCaricoDaScarico wPFMovimentiMagazzinoCaricoDaScarico = new WPFMovimentiMagazzinoCaricoDaScarico(this);

                    wPFMovimentiMagazzinoCaricoDaScarico.ShowDialog();

                    if (wPFMovimentiMagazzinoCaricoDaScarico.DialogResult == false)
                        return;
                }
            }
        }




        /// <summary>
        /// Asks for the quantity to move on one row passed as an object; a null or zero answer
        /// leaves the row unchanged.
        /// </summary>
        internal void QuantitaDaTrasferire(object articoloselezionato)
        {
            ArticoliEvadere articolotrasferito = new ArticoliEvadere();
            // The argument must be an ArticoliEvadere, since the lines below read it without a
            // null check.
            articolotrasferito = articoloselezionato as ArticoliEvadere;
            if (articolotrasferito.QuantitaEvasa == 0)
            {
                articolotrasferito.QuantitaEvasa = articolotrasferito.QuantitaEvadere.Value;
            }
            // Unlike QuantitaDaEvadere, this prompt does not use or update the stored dialog
            // position.
            var Quantita = VarieMagazzino.InputDecimali("Quantità da trasferire", articolotrasferito.QuantitaEvasa, 5, 5);
            // Zero is treated like a cancel: QuantitaEvasa keeps its current value, which may be
            // the prefill just set.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(Quantita))
            {
                decimal QuantitaApp = Convert.ToDecimal(Quantita);
                // Moving more than was loaded needs confirmation; on "No" the prefilled value
                // stays.
                if (QuantitaApp > articolotrasferito.QuantitaEvadere)
                {
                    if (MessageBox.Show("Quantità da trasferire maggiore quantità caricata. Confermi? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.No)
                    {
                        return;
                    }
                }
                articolotrasferito.QuantitaEvasa = Quantita.Value;
            }
        }
        /// <summary>
        /// Writes the transfer. "P" moves only the rows with a non-zero QuantitaEvasa, and "T"
        /// moves every listed row at bridator full remaining quantity.
        /// </summary>
        internal void EvasioneTrasferimento(string tipoevasione)
        {
            // i is never changed, so every written row starts with Quantita and QuantitaImputata
            // equal to 1.
            int i = 1;

            // All three checks run, so the user sees every missing field at once rather than only
            // the first.
            var ControlliFormali = true;
            if (IdDocumentoMagazzinoTrasferimento == 0)
            {
                MessageBox.Show("Inserire il tipo documenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ControlliFormali = false;
            }
            if (Libreria.FunzioniNumeriche.IsNullOrZero(IdDepositoTrasferimento))
            {
                MessageBox.Show("Inserire deposito di destinazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ControlliFormali = false;
            }
            if (Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDeposito))
            {
                MessageBox.Show("Inserire deposito di origine", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ControlliFormali = false;
            }
            // A failed check clears every row's chosen quantity, so a later partial release starts
            // from nothing selected.
            if (!ControlliFormali)
            {
                foreach (ArticoliEvadere item in ListaArticoliEvadere)
                {
                    item.QuantitaEvasa = 0;
                }
            }
            else
            {
                Movimentimagazzino movimento = new Movimentimagazzino();
                // First throws if the chosen type is not in ListaDocumentiMagazzino.
                Documentimagazzino docmag = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoTrasferimento);

                var depcar = new Deposito();

                Deposito depscari = new Deposito();

                // A "-" document type loads the source depot and unloads the destination; any
                // other value reverses them. The header stores the loading depot as IdDeposito and
                // the unloading one as IdDepositoCollegato.
                if (docmag.EsistenzaQuantita == "-")
                {
                    depcar = ListaDepositi.First(x => x.Id == ItemCorrente.IdDeposito);
                    depscari = ListaDepositi.First(x => x.Id == IdDepositoTrasferimento);

                }
                else
                {
                    depscari = ListaDepositi.First(x => x.Id == ItemCorrente.IdDeposito);
                    depcar = ListaDepositi.First(x => x.Id == IdDepositoTrasferimento);
                }

                // These values remain only on a new movement, since reusing an existing transfer
                // replaces movimento below.
                movimento.IdAppaltoCommessa = IdAppaltoCommessaPassaggio;
                movimento.IdCantiere = IdCantierePassaggio;
                movimento.IdCentroCosto = IdCentroCostoPassaggio;

                int j = 0;
                bool swReuperaMovimento = false;
                // When a document number is given, an existing transfer with the same date, type,
                // number and depots is extended. Bridator row numbering then continues from bridator highest
                // Rigo.
                if (!String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                {
                    // The lookup matches the source document date, the chosen type, the typed
                    // number and both depots; null means no such transfer exists.
                    int? IdMovimentazioneTrasferimento = provider.ctrMovimentoTrasferimento(InfoGlobali.IdAziendaCorrente.Value, ItemCorrente.DataDocumento, IdDocumentoMagazzinoTrasferimento, NumeroDocumentoTrasferimento, depcar.Id, depscari.Id);
                    if (IdMovimentazioneTrasferimento != null)
                    {
                        movimento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(IdMovimentazioneTrasferimento.Value);
                        LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(movimento);
                        j = 0;
                        if (movimento.ListaMovimentiArticoli != null && movimento.ListaMovimentiArticoli.Where(x => x.Id != 0).Count() != 0)
                        {
                            // Numbering continues after the highest saved Rigo: rows 1, 2 and 5
                            // give j = 5, so the next row becomes 6.
                            j = movimento.ListaMovimentiArticoli.Where(x => x.Id != 0).OrderByDescending(dati => dati.Rigo).FirstOrDefault().Rigo;
                        }
                        swReuperaMovimento = true;
                    }
                }
                if (!swReuperaMovimento)
                    {
                        movimento.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                        movimento.Sezionale = ItemCorrente.Sezionale;
                        movimento.IdDocumentiMagazzino = IdDocumentoMagazzinoTrasferimento;
                        movimento.DataDocumento = DataPassaggio;
                        // The number falls back to the source number, is replaced by a typed
                        // number, and otherwise may be regenerated below.
                        movimento.NumeroDocumento = ItemCorrente.NumeroDocumento;
                        if (!String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                            movimento.NumeroDocumento = NumeroDocumentoTrasferimento;
                        movimento.DataConsegnaMerce = movimento.DataDocumento;
                        // Non-"M" types get a generated number only when none was typed; the
                        // alternative numerator's code is used when one is set.
                        if (docmag.TipoNumerazione != "M" && String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                        {
                            String codicedocumento = !docmag.NumeratoreAlternativo.HasValue ? docmag.Codice : docmag.CodiceNumeratoreAlternativo;
                            int codiceattivita = 0;
                            if (depcar != null && depcar.IdAziendeAttivita.HasValue)
                                codiceattivita = depcar.CodiceAttivita.Value;
                            // The counter is keyed by company code, activity code of the loading
                            // depot (0 when it has no activity), year of the new date and document
                            // code.
                            int newNumero = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, codiceattivita, movimento.DataDocumento.Year, 0, codicedocumento, true);
                            String numeroFinale = newNumero.ToString();
                            // A suffix is appended after a slash, so number 57 with suffix "B"
                            // becomes "57/B".
                            if (!String.IsNullOrEmpty(docmag.Suffisso))
                                numeroFinale += "/" + docmag.Suffisso;
                            movimento.NumeroDocumento = numeroFinale;
                        }
                        // IdDeposito is also copied onto each new row below.
                        movimento.IdDeposito = depcar.Id;
                        movimento.IdDepositoCollegato = depscari.Id;
                        if (docmag.NumeratoreAlternativo.HasValue)
                            movimento.IdNumeratoreDocumenti = docmag.NumeratoreAlternativo.Value;
                        else
                            movimento.IdNumeratoreDocumenti = docmag.Id;
                        // Excise data comes from the loading depot's IdSede.
                        LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(movimento, docmag, Libreria.FunzioniNumeriche.ToInt(depcar.IdSede));

                        // The header is saved before any row exists; each row reads movimento.Id
                        // as its parent.
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, true);
                        // A new movement starts with an empty row list, while a reused one keeps
                        // its loaded rows and the new ones are appended.
                        movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();

                    }
                    foreach (ArticoliEvadere articolieva in ListaArticoliEvadere)
                    {
                        // "P" writes only rows with a chosen quantity; "T" writes every listed
                        // row.
                        if ((tipoevasione == "P" && !Libreria.FunzioniNumeriche.IsNullOrZero(articolieva.QuantitaEvasa)) || tipoevasione == "T")
                        {
                            Articoli articolo = new Articoli();
                            articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articolieva.IdArticolo.Value);
                            // Rows whose article is not found are skipped and do not consume a
                            // Rigo number.
                            if (articolo != null)
                            {
                                j++;
                                Movimentimagazzinoarticoli movimentoart = new Movimentimagazzinoarticoli();
                                // First throws if the source row is no longer in ItemCorrente's
                                // row list.
                                var ListaScelti = ItemCorrente.ListaMovimentiArticoli.First(x => x.Id == articolieva.Id);
                                Libreria.GestioneDB.CopiaProprieta(ListaScelti, movimentoart);
                                // Resetting Id makes the copied source row a new row, tied to the
                                // source load via IdCarico.
                                movimentoart.Id = 0;
                                movimentoart.IdMovimentoMagazzino = movimento.Id;
                                movimentoart.IdDocumentoMagazzino = movimento.IdDocumentiMagazzino;
                                movimentoart.Rigo = j;
                                movimentoart.IdDeposito = movimento.IdDeposito;
                                movimentoart.IdArticolo = articolo.Id;
                                movimentoart.Quantita = i;
                                movimentoart.QuantitaImputata = i;
                                movimentoart.IdCarico = ItemCorrente.Id;
                                // The row is added before its values are final; later changes
                                // still show because the list holds the same object.
                                movimento.ListaMovimentiArticoli.Add(movimentoart);
                                // QuantitaImputata becomes the chosen amount for "P" or the full
                                // remaining amount for "T".
                                switch (tipoevasione)
                                {
                                    case "P":
                                        movimentoart.QuantitaImputata = articolieva.QuantitaEvasa;
                                        break;
                                    case "T":
                                        movimentoart.QuantitaImputata = articolieva.QuantitaEvadere;
                                        break;
                                }
                                ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(movimentoart.IdArticolo.Value);
                                bool swCoefNuovoFisso = false;
                                bool swPromoRif = false;
                                // Attenzione: serve per inizializzare il coeff da usare nei doc gia' esistenti, altrimenti si fa l'inizializ in nuovo art
                                LibreriaMagazzino.MovimentiMagazzino.coefficienteUnitaMisura(ArticoloCorrente, docmag, movimentoart, ref swCoefNuovoFisso, ref swPromoRif);

                                // Vale solo in questa maschera	
                                // Se il documento di carico e' a coefftri, da' l'errore in AggiornaArticolo perche' e' a variabile
                                if (Libreria.FunzioniNumeriche.IsNullOrZero(movimentoart.CoefficienteCaricoScarico) && !Libreria.FunzioniNumeriche.IsNullOrZero(ListaScelti.CoefficienteCaricoScarico))
                                {
                                    // Source row has a coefficient and the new one has none, so
                                    // the price is turned back per base unit: 12 with coefficient
                                    // 6 gives 2.
                                    movimentoart.PrezzoUnitarioImputato = movimentoart.PrezzoUnitarioImputato / ListaScelti.CoefficienteCaricoScarico;
                                    movimentoart.PrezzoUnitarioImputato = Libreria.FunzioniNumeriche.Arrotonda(movimentoart.PrezzoUnitarioImputato.Value, (int)DGMagazzino.CifreDecimaliPrezzo.Value);
                                }
                                // se il doc precedente e' a coeffBtrC
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimentoart.CoefficienteCaricoScarico) &&
                                    !Libreria.FunzioniNumeriche.IsNullOrZero(ListaScelti.CoefficienteCaricoScarico) && movimentoart.CoefficienteCaricoScarico != ListaScelti.CoefficienteCaricoScarico)
                                {
                                    // Both coefficients are set but differ; the ratio is source
                                    // over new, e.g. 12 / 6 = 2, so quantity 3 becomes 6 and price
                                    // 10 becomes 5, keeping the amount at 30.
                                    decimal? Coefarticolato = ListaScelti.CoefficienteCaricoScarico / movimentoart.CoefficienteCaricoScarico; // Coeff dell'articolo rispetto alla UM di magazzino
                                    movimentoart.QuantitaImputata = movimentoart.QuantitaImputata * Coefarticolato; // Quant registrata dall'utente, per articoli di prezzo rif.
                                    movimentoart.QuantitaImputata = Libreria.FunzioniNumeriche.Arrotonda(movimentoart.QuantitaImputata.Value, (int)DGMagazzino.CifreDecimaliQuantita.Value);
                                    movimentoart.PrezzoUnitarioImputato = movimentoart.PrezzoUnitarioImputato / Coefarticolato; // Toglie PROMO dal prezzo di riga

                                    movimentoart.PrezzoUnitarioImputato = Libreria.FunzioniNumeriche.Arrotonda(movimentoart.PrezzoUnitarioImputato.Value, (int)DGMagazzino.CifreDecimaliPrezzo.Value);
                                }

                                // Improvement su caso piu specifico di quello precedente: solo quando il doc di carico non e' a coeff
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimentoart.CoefficienteCaricoScarico) &&
                                    Libreria.FunzioniNumeriche.IsNullOrZero(ListaScelti.CoefficienteCaricoScarico))
                                {
                                    // Only the new row has a coefficient: with 6, quantity 12
                                    // becomes 2 and price 1.5 becomes 9, keeping the amount at 18.
                                    // The three cases never overlap.
                                    movimentoart.QuantitaImputata = movimentoart.QuantitaImputata / movimentoart.CoefficienteCaricoScarico;
                                    movimentoart.QuantitaImputata = Libreria.FunzioniNumeriche.Arrotonda(movimentoart.QuantitaImputata.Value, (int)DGMagazzino.CifreDecimaliQuantita.Value);
                                    movimentoart.PrezzoUnitarioImputato = movimentoart.PrezzoUnitarioImputato * movimentoart.CoefficienteCaricoScarico;

                                    movimentoart.PrezzoUnitarioImputato = Libreria.FunzioniNumeriche.Arrotonda(movimentoart.PrezzoUnitarioImputato.Value, (int)DGMagazzino.CifreDecimaliPrezzo.Value);
                                }

                                // Quantity, excise values, line amounts and the stock update must
                                // follow the conversion above, since each reads the adjusted
                                // QuantitaImputata and price.
                                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoart.QuantitaImputata, movimentoart, DGMagazzino);
                                LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro, movimentoart, articolo, docmag, DGMagazzino);
                                LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoart, articolo, docmag.TipoRichiesta, DGMagazzino);
                                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoart, movimento, docmag, swCoefficiente, swMisura, true, DGMagazzino);
                                // Lot handling runs per row after the row has been updated.
                                GestioneLotti(movimento, movimentoart,docmag,true);
                            }
                        }
                    }
                    // Totals are computed only after every row has been added, then the header is
                    // saved again with them.
                    CalcoloTotaleDocumento(docmag, movimento);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimento);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, false);

                }
            }
    }
}
