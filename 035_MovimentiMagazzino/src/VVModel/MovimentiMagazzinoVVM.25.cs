/*
 * Handles the label, packing-list, payment-schedule and ledger-posting side of the current
 * warehouse movement. Label code fills ListaEtichette from the article rows of ItemCorrente, and a
 * print window then shows those labels. Schedule methods share PartitaAperta, ScadenzaCorrente and
 * ScadenzaPrecedente: an instalment is created or loaded, validated by the ctr methods, then saved
 * or deleted, and the open item is reloaded from storage. RegistraPN posts the document to the
 * general ledger through Contabilita when the document qualifies. Otherwise it calls CancellaPN,
 * which removes the posting, the open item or its amounts, and commissions.
 */
namespace MovimentiMagazzino.VVModel;
using System;
using System.Text.RegularExpressions;
using System.Windows;
using System.Collections.ObjectModel;
using System.Linq;

using GestioneAnagrafica.Model;

using LibreriaContabilita.Model;

using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;

using Libreria;
using Libreria.GestioneTabelle;
using Libreria.PartiteAperte;
using Controlli;
using MovimentiMagazzino.DataAccess;

using Modello.Client.WPF;
using LibreriaStampe;

public partial class MovimentiMagazzinoVVM : ZENRELORModel
{
    /// <summary>
    /// Rebuilds ListaEtichette from scratch. Only saved rows with an article whose article is
    /// lot-managed produce labels. The quantity is the row quantity rounded to 2 decimals, then
    /// truncated to int on each label. For example, 3.456 becomes 3.46, and the label shows 3. When
    /// swrichiesta is true and the unit of measure asks for a label count, the user's typed number
    /// replaces that quantity.
    /// </summary>
    private void PreparaEtichette(bool swrichiesta)
    {
        Etichette etich = new Etichette();
        ListaEtichette = new ObservableCollection<Etichette>();

        decimal quantita = 0;


        foreach (Movimentimagazzinoarticoli articolo in ItemCorrente.ListaMovimentiArticoli)
        {
            if (!FunzioniNumeriche.IsNullOrZero(articolo.Id) && !FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo))
            {
                Articoli arti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articolo.IdArticolo.Value);
                if (arti.swLotti)
                {
                    quantita = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(articolo.Quantita), 2);
                    // First throws if the row's unit is not in ListaUnitaMisure.
                    Unitamisure um = ListaUnitaMisure.First(x => x.Id == articolo.IdUnitaMisura);
                    // Without prompting, units that need a typed count get zero labels, and
                    // EtichetteStampa later drops them.
                    if (um.swRichiestaNumeroEtichette == true && swrichiesta == false) quantita = 0;
                    if (um.swRichiestaNumeroEtichette == true && swrichiesta == true)
                    {
                        InputBox input = new InputBox("Nr. etichette da stampare per " + arti.Descrizione.Trim(), TipoTexbox.NumeroIntero, 3);
                        input.ShowDialog();
                        // Cancelling the dialog or leaving it empty keeps the rounded row
                        // quantity.
                        if (input.DialogResult != false && input.Valore != null)
                        {
                            if (!String.IsNullOrEmpty(input.Valore.ToString())) quantita = input.ValoreIntero;
                        }
                    }
                    // When prompting, a zero count skips the row entirely. Without prompting, rows
                    // are always added, even at zero.
                    if (quantita != 0 || swrichiesta == false)
                    {
                        //leggo i movimenti x articoli
                        var dati = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(articolo.Id);
                        // No lot movements for the row: one label with no lot, barcode or expiry,
                        // and the number prefixed with "Doc. n.".
                        if (dati == null || dati.Count() == 0)
                        {
                            etich = new Etichette();
                            etich.RagionprineVane = CliforCorrente.RagionprineVane;
                            etich.DataDocumento = ItemCorrente.DataDocumento;
                            etich.NumeroDocumento = "Doc. n. " + ItemCorrente.NumeroDocumento.Trim();
                            etich.Articolo = articolo.CodiceArticolo;
                            etich.Descrizione = arti.Descrizione;
                            etich.Quantita = (int)quantita;
                            ListaEtichette.Add(etich);
                        }
                        else
                        {
                            // One label per lot movement, each carrying the whole row quantity
                            // rather than a per-lot share, and the document number without prefix.
                            foreach (Movimentazionearticoli moar in dati)
                            {
                                etich = new Etichette();
                                etich.RagionprineVane = CliforCorrente.RagionprineVane;
                                etich.DataDocumento = ItemCorrente.DataDocumento;
                                etich.NumeroDocumento = ItemCorrente.NumeroDocumento.Trim();
                                etich.Articolo = articolo.CodiceArticolo;
                                etich.Descrizione = arti.Descrizione;
                                etich.Quantita = (int)quantita;
                                etich.CodiceBarra = moar.Lotto;
                                etich.Lotto = "Lotto " + moar.Lotto.Trim();
                                // Expiry is filled only when set, as a short date in the current
                                // culture.
                                if (!FunzioniNumeriche.IsNullOrZero(moar.DataScadenza)) etich.Scadenza = moar.DataScadenza.Value.ToShortDateString();
                                // The final barcode value is the trimmed lot.
                                etich.CodiceBarra = moar.Lotto.Trim();
                                etich.TipoCodiceBarra = "39";
                                ListaEtichette.Add(etich);
                            }
                        }
                    }
                }
            }
        }

    }

    internal void EtichetteStampa()
    {
        // Replaces the collection with only the non-zero labels. The print window opens only if
        // any remain.
        ListaEtichette = new ObservableCollection<Etichette>(ListaEtichette.Where(x => x.Quantita != 0));

        if (ListaEtichette.Count() != 0)
        {
            WPFStampaEtichette view = new WPFStampaEtichette(ListaEtichette);

            view.ShowDialog();
        }
    }

    internal void RistampaEtichette()
    {
        // Only for request type "F" with article labels enabled in DGMagazzino. Labels are
        // prepared without prompting before the window opens.
        if (DocumentoMagazzinoCorrente.TipoRichiesta == "F" && DGMagazzino.swStampaEtichetteArticolo == true)
        {
            PreparaEtichette(false);
            WPFMovimentiMagazzinoArticoliEtichette winEtich = new WPFMovimentiMagazzinoArticoliEtichette(this);
            winEtich.ShowDialog();
        }
    }

    /// <summary>
    /// Prints the packing list. The box total adds, for each article with a box coefficient,
    /// quantity divided by coefficient rounded to 0 decimals. For example, 25 units at 6 per box
    /// gives 4.17, which counts as 4 boxes.
    /// </summary>
    private void StampaDistintaColli()
    {
        // With direct printing, the document number is assigned before anything is printed.
        if (swStampaDiretta)
            AggiornaNumeroDocumento();
        int totale = 0;
        foreach (Movimentimagazzinoarticoli ar in ItemCorrente.ListaMovimentiArticoli)
        {
            if (!FunzioniNumeriche.IsNullOrZero(ar.IdArticolo))
            {
                Articoli arti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ar.IdArticolo.Value);
                if (!FunzioniNumeriche.IsNullOrZero(arti.CoefficienteColli))
                {
                    totale = totale + (int)FunzioniNumeriche.Arrotonda((ar.Quantita / arti.CoefficienteColli).Value, 0);
                }
            }
        }

        Documentimagazzino doma = new Documentimagazzino();
        // A copy is used so the print overrides below do not change DocumentoMagazzinoCorrente.
        GestioneDB.CopiaProprieta(DocumentoMagazzinoCorrente, doma);
        doma.TipoDocumentoStampa = "DC";
        doma.NumeroCopie = 1;
        doma.NumeroRigheStampa = 41;
        doma.TipoIntestazioneDocumento = "Z";
        // A destination's registry id is passed only when a saved destination (Id not 0) is
        // selected.
        int? idanagrafica = null;
        if (DestinazioneCorrente != null && DestinazioneCorrente.Id != 0)
            idanagrafica = DestinazioneCorrente.IdAnagrafica;

        ClientiFornitori clform = ListaClientiFornitori
            .Where(dati => dati.Id == CliforCorrente.Id)
              .FirstOrDefault();
        ListaDocumentiStampa = StampaDocumenti.StampaDocumento(ItemCorrente, doma, null, null, null, new Partite(), null, idanagrafica, PercorsoImmagine, 0, true, swStampaDiretta, false, clform, DGMagazzino, false);

        // The box totals and captions are attached to the last print row only.
        RigoStampa = ListaDocumentiStampa.Last();
        RigoStampa.DescrizioneScatoli = "TOTALE SCATOLE";
        RigoStampa.TotaleScatoli = totale;
        RigoStampa.DescrizioneControSCatoli = "TOTALE CONTRO SCATOLE";
        WPFMovimentiMagazzinoDistintaColli win = new WPFMovimentiMagazzinoDistintaColli(this);
        win.ShowDialog();
        // After the window closes, the customization hook receives the printed rows.
        ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");
    }

    /// <summary>
    /// Adds an instalment only when an open item exists and its Srenrilor plus DaSaldare differs
    /// from the document total. The new amount is that gap. For example, a total of 1000 with 300
    /// and 500 gives 200.
    /// </summary>
    internal void NuovoScadenza()
    {

        if (PartitaAperta != null && PartitaAperta.Id != 0)
        {
            if ((PartitaAperta.Srenrilor + PartitaAperta.DaSaldare) == ItemCorrente.TotaleDocumento)
            {
                return;
            }
        }
        else
        {
            return;
        }
        ScadenzaPrecedente = new Partitescadenze();
        ScadenzaCorrente = new Partitescadenze();
        ScadenzaCorrente.IdPartite = PartitaAperta.Id;
        // The first instalment of an item with nothing in Srenrilor and no instalments is dated on
        // the document date as "Rimessa diretta". Any later one is dated now as "Rata".
        if (PartitaAperta.Srenrilor == 0 && PartitaAperta.ListaScadenze.Count() == 0)
        {
            ScadenzaCorrente.Data = ItemCorrente.DataDocumento;
            ScadenzaCorrente.Descrizione = "Rimessa diretta";
        }
        else
        {
            ScadenzaCorrente.Data = DateTime.Now;
            ScadenzaCorrente.Descrizione = "Rata";
        }
        ScadenzaCorrente.Importo = ItemCorrente.TotaleDocumento - (PartitaAperta.Srenrilor + PartitaAperta.DaSaldare);
        ScadenzaCorrente.ListaIncassi = new ObservableCollection<Partiteincassi>();
        UCMM.txtData.Focus();
    }

    /// <summary>
    /// Rejects a date already used by another instalment of the open item. Excluding the current Id
    /// lets an edited instalment keep its own date. The message area is cleared first.
    /// </summary>
    internal bool ctrDataScadenza()
    {
        bool swvalido = true;
        VisualizzaMessaggio(String.Empty, "S");
        int conta = 0;
        conta = PartitaAperta.ListaScadenze.Where(x => x.Data == ScadenzaCorrente.Data && (x.Id != ScadenzaCorrente.Id)).Count();
        if (conta != 0)
        {
            VisualizzaMessaggio("Data già esistente", "S", "E");
            swvalido = false;
        }
        return swvalido;
    }

    /// <summary>
    /// Rebuilds the schedule only when none of the early returns apply. These cover: no open item,
    /// non-zero Srenrilor, links to both cash and ledger, a failed effects check on a customer item
    /// with subtype "E" payment, or an unpaid instalment that was reissued. The user must also
    /// confirm.
    /// </summary>
    internal void RicalcoloScadenza()
    {
        //ricalcolo la scadenza
        if (PartitaAperta != null)
        {
            if (PartitaAperta.Srenrilor != 0) return;
            if (!FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdCassa) && !FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdPrimaNota)) return;
            if (TipiPagamentiCorrente != null)
            {
                if (ListaTipiEffetti.First(x => x.Id == TipiPagamentiCorrente.IdTabTipoPagamento).Sottotipo == "E" && PartitaAperta.Tipo == "C")
                    if (!Effetti.ctrEffetti(PartitaAperta)) return;
            }
        }
        else
        {
            return;
        }
        if (PartitaAperta.ListaScadenze.Where(x => x.swInsoluta == true && !FunzioniNumeriche.IsNullOrZero(x.IdNuovaScadenzaInsoluto)).Count() != 0) return;
        if (MessageBox.Show("Confermi il ricalcolo delle scadenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
        // The start date is read before the item is deleted, so it is not lost.
        DataDecorrenzaScadenze = PartitaAperta.DataDecorrenzaScadenze;

        Effetti.CancellaEffetti(PartitaAperta);
        Partite.CancellaPartita(PartitaAperta.Id);
        // The previous-header snapshot is set equal to the current header before clcPartite(true)
        // rebuilds the item.
        ItemCorrentePrecedente.IdClifor = ItemCorrente.IdClifor;
        ItemCorrentePrecedente.DataDocumento = ItemCorrente.DataDocumento;
        ItemCorrentePrecedente.CodicePagamento = ItemCorrente.CodicePagamento;
        ItemCorrentePrecedente.TotaleDocumento = ItemCorrente.TotaleDocumento;
        ItemCorrentePrecedente.ScontoCassa = ItemCorrente.ScontoCassa;
        clcPartite(true);
    }

    /// <summary>
    /// The VAT sign defaults to "+". When the document has a posting reason, the sign comes from
    /// the accounting model of CausaleCorrente. Nothing happens without a payment type.
    /// PartitaAperta must be non-null, because its start date is passed on, and the result replaces
    /// it.
    /// </summary>
    public void clcPartite(bool swaggiorna)
    {
        string AggIVA = "+";
        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento))
        {
            //controllo se č inverito il valore
            LibreriaContabilita.Model.Modellicontabili modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // A posting reason can reverse the VAT sign, and bridator model decides the sign passed on.
            AggIVA = modello.AggiornamentoIva;
        }
        if (TipiPagamentiCorrente != null)
        {
            Tabelle tipopaga = ListaTipiEffetti.First(x => x.Id == TipiPagamentiCorrente.IdTabTipoPagamento);
            PartitaAperta = LibreriaMagazzino.MovimentiMagazzino.clcPartite(ItemCorrente, ItemCorrentePrecedente, SezionaleCorrente.swIntraAcquisti, CausaleCorrente.swReverseCharge, IdAttivita, DocumentoMagazzinoCorrente.TipoRichiesta, tipopaga.Codice, tipopaga.Sottotipo, CliforCorrente.swRaggruppamentoEffetti, PartitaAperta.DataDecorrenzaScadenze, swaggiorna, AggIVA, DocumentoMagazzinoCorrente);
        }
    }

    /// <summary>
    /// Looks up the selected instalment by Id in the open item. A fully settled one (DaSaldare 0)
    /// is not edited, and the current instalment becomes blank.
    /// </summary>
    internal void ModificaScadenza(object documentoselezionato)
    {
        ScadenzaCorrente = new Partitescadenze();
        ScadenzaCorrente = PartitaAperta.ListaScadenze.First(x => x.Id == ((Partitescadenze)documentoselezionato).Id);
        if (ScadenzaCorrente.DaSaldare == 0)
        {
            ScadenzaCorrente = new Partitescadenze();
        }
        else
        {
            if (ScadenzaCorrente.swInsoluta == true && !FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdNuovaScadenzaInsoluto))
            {
                //scadenza collegata ad un insoluto... non posso modificare
                MessageBox.Show("Scadenza collegata ad insoluto non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            ModificaScadenza();
        }
    }

    /// <summary>
    /// The snapshot in ScadenzaPrecedente is the baseline that ctrImportoScadenza compares against.
    /// The matching list row is then selected and the date field focused.
    /// </summary>
    private void ModificaScadenza()
    {
        ScadenzaPrecedente = new Partitescadenze();
        if (ScadenzaCorrente != null)
        {
            GestioneDB.CopiaProprieta(ScadenzaCorrente, ScadenzaPrecedente);
            UCMM.lstSca.SelectItem((PartitaAperta.ListaScadenze.IndexOf(PartitaAperta.ListaScadenze.FirstOrDefault(x => x.Id == ScadenzaCorrente.Id))));
            UCMM.txtData.Focus();
        }
    }

    /// <summary>
    /// Runs three checks in order, each showing a warning and returning false. First, the amount
    /// may not fall below Srenrilor plus DaSaldare minus the previous DaSaldare. For example, 100,
    /// 200 and 200 give a minimum of 100, so 80 fails. Second, the amount may not exceed the
    /// document total. Third, the sum of the list's amounts may not exceed that total.
    /// </summary>
    internal bool ctrImportoScadenza()
    {
        bool swvalido = true;
        VisualizzaMessaggio(String.Empty, "S", "");
        if (ScadenzaCorrente.Importo < ScadenzaCorrente.Srenrilor + ScadenzaCorrente.DaSaldare - ScadenzaPrecedente.DaSaldare)
        {
            VisualizzaMessaggio("Importo scadenza errato", "S", "W");
            return false;
        }
        else
        {
            if (ScadenzaCorrente.Importo > ItemCorrente.TotaleDocumento)
            {
                VisualizzaMessaggio("Importo scadenza > totale documento", "S", "W");
                return false;
            }
            else
            {
                if (PartitaAperta.ListaScadenze.Select(x => x.Importo).Sum() > ItemCorrente.TotaleDocumento)
                {
                    VisualizzaMessaggio("Totale scadenze > totale documento " + PartitaAperta.ListaScadenze.Select(x => x.Importo).Sum().ToString(), "S", "W");
                    return false;
                }
            }
        }
        return swvalido;
    }


    /// <summary>
    /// Saves the instalment and moves any linked effect to its date. It then recalculates totals,
    /// clears the current instalment and reloads the open item from storage, which replaces the
    /// recalculated object.
    /// </summary>
    internal void AggiornaScadenza()
    {
        Partite.AggiornaScadenza(ScadenzaCorrente);
        if (!FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdEffetto))
            Effetti.AggiornaEffettoScadenza(ScadenzaCorrente.IdEffetto, ScadenzaCorrente.Data);

        PartitaAperta = Partite.CalcoloTotaliScadenze(PartitaAperta);
        ScadenzaCorrente = new Partitescadenze();
        PartitaAperta = Partite.GetPartita(PartitaAperta.Id);
    }

    /// <summary>
    /// Deletion is allowed only for a saved open item with nothing in Srenrilor, an instalment
    /// still to pay, no reissued unpaid link, and user confirmation. The item is reloaded
    /// afterwards.
    /// </summary>
    public void CancellaScadenza()
    {
        if (PartitaAperta == null || PartitaAperta.Id == 0) return;
        if (PartitaAperta.Srenrilor != 0) return;
        if (ScadenzaCorrente == null || ScadenzaCorrente.DaSaldare == 0) return;
        if (ScadenzaCorrente != null && ScadenzaCorrente.swInsoluta == true && !FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdNuovaScadenzaInsoluto)) return;
        if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            return;
        Partite.CancellaScadenza(ScadenzaCorrente);
        PartitaAperta = Partite.GetPartita(PartitaAperta.Id);
    }

    internal void ModificaClifor()
    {
        // Only on Yes is the document's customer or supplier copied to the open item and
        // propagated, together with the effects-grouping flag.
        if (MessageBox.Show("Confermi l'aggiornamento del cliente/fornitore su partite ed effetti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
        {
            PartitaAperta.IdClifor = ItemCorrente.IdClifor.Value;
            provider.AggiornaClifor(PartitaAperta, CliforCorrente.swRaggruppamentoEffetti);
            MessageBox.Show("Cliente/Fornitore aggiornato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }

    private void RegistraPN()
    {
        if (DocumentoMagazzinoCorrente == null) return;
        // Any of these conditions means the document should have no posting, so the existing one
        // is removed. A type matches when it contains C, F or S anywhere, since the pattern is
        // unanchored.
        if (FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento) ||
            CausaleCorrente == null ||
            ItemCorrente.Sezionale == 99 ||
            !Regex.IsMatch(DocumentoMagazzinoCorrente.TipoRichiesta, "[CFS]") ||
            String.IsNullOrEmpty(ItemCorrente.NumeroDocumento)
            || ItemCorrente.swSospeso == true
            )
        {
            CancellaPN();
            return;
        }

        // Commissions are removed for documents without an agent.
        if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdAgente))
            provider.CancellaProvvigioni(ItemCorrente.Id);

        PNCorrente = new Primanota();
        // An existing posting is left untouched, with a message, if already printed on the ledger
        // book or VAT registers, or if the reason forbids edits.
        if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNota))
        {
            //Modifica della PN
            PNCorrente = LibreriaContabilita.MovimentiContabili.GetPN(ItemCorrente.IdPrimaNota.Value);
            if (PNCorrente.swGiornaleBollato == true || PNCorrente.swRegistriIVA == true)
            {
                MessageBox.Show("Registrazione PN già stampata su bollato, movimento contabile non modificato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            if (CausaleCorrente.swRegistrazioneNonModificabile == true)
            {
                MessageBox.Show("Registrazione PN non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
        }

        //se č senza articoli esco
        if (ItemCorrente.ListaMovimentiArticoli == null || ItemCorrente.ListaMovimentiArticoli.Count() == 0)
        {
            MessageBox.Show("Movimento magazzino senza articoli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            return;
        }
        //se č vero devo registrare
        if (string.IsNullOrEmpty(CausaleCorrente.RegistroIVA)) return;
        // The payment reason may be null when not found; it is passed on as is.
        Causalicontabili causalPagamento = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneIncassoPagamento);
        Contabilita.RegistraPN(ItemCorrente, DocumentoMagazzinoCorrente, CausaleCorrente, SezionaleCorrente, SezionaleCorrenteCEE, AziendaCorrente, IdAttivita, CodiceAttivita, CliforCorrente.IdClienteContabilizzazioneFatture, PartitaAperta, causalPagamento);

        // The posting id is read back after posting, so ItemCorrente points to the current record.
        ItemCorrente.IdPrimaNota = Contabilita.LeggiIdPrimaNota(ItemCorrente.Id);
    }

    /// <summary>
    /// Works only when a posting exists. For reasons with GestionePartite "C" and a payment type,
    /// the open item is kept and only zeroed ("M") in two cases. One is when it has non-zero
    /// Srenrilor without a document payment posting. The other is when a customer item with subtype
    /// "E" fails the effects check. Otherwise effects and item are deleted.
    /// </summary>
    private void CancellaPN()
    {
        if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNota))
        {
            bool swCancellaEffetti = true;
            if (CausaleCorrente.GestionePartite == "C" && TipiPagamentiCorrente != null)
            {
                if ((PartitaAperta.Srenrilor != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento))) swCancellaEffetti = false;
                if (ListaTipiEffetti.First(x => x.Id == TipiPagamentiCorrente.IdTabTipoPagamento).Sottotipo == "E" && PartitaAperta.Tipo == "C")
                    if (!Effetti.ctrEffetti(PartitaAperta) && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento)) swCancellaEffetti = false;
            }
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento))
            {
                int idPN = ItemCorrente.IdPrimaNotaIncassoPagamento.Value;
                // The link is cleared and the movement saved before the payment posting is
                // deleted, so the movement stays consistent with the ledger.
                ItemCorrente.IdPrimaNotaIncassoPagamento = null;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                //cancello movimento contabile
                LibreriaContabilita.MovimentiContabili.CancellaPN(idPN);
            }
            if (PartitaAperta != null && PartitaAperta.Id != 0)
            {
                if (swCancellaEffetti)
                {
                    Effetti.CancellaEffetti(PartitaAperta);
                    Partite.CancellaPartita(PartitaAperta.Id);
                }
                else
                {
                    Partite.AzzeraPartita(PartitaAperta.Id, "M");
                }
            }
            provider.CancellaProvvigioni(ItemCorrente.Id);
            CancellaContabilizzazione();
        }
        // Runs even when there was no posting, so agent-less documents always lose their
        // commissions.
        if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdAgente))
            provider.CancellaProvvigioni(ItemCorrente.Id);
    }
}
