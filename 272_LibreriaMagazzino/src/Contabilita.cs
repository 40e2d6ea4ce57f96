/*
 * Turns a warehouse movement into general-ledger journal entries. RegistraPN builds a new entry,
 * or reloads the existing one, in the static PNCorrente field. It fills the entry's VAT rows and
 * account rows through ScriviPNC and saves it with AggiornaPN. When the document carries
 * collections or payments, it builds and saves a second entry for them the same way. ScriviPNC
 * merges an amount into a row that already holds the same account, side and row type, so repeated
 * postings add up instead of adding rows. AggiornaPN saves header, VAT rows and account rows,
 * deletes rows left empty and writes the entry ids back onto the movement through
 * AggiornaPrimaNota.
 */
namespace LibreriaMagazzino
{
    using GestioneAnagrafica.Model;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using static Libreria.PartiteAperte;
    using LibreriaContabilita;
    using LibreriaContabilita.DataAccess;
    using LibreriaContabilita.Model;
    using LibreriaContabilita.PianoConti;
    using LibreriaMagazzino.DataAccess;
    using LibreriaMagazzino.Model;
    using Varie = Libreria.Varie;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Windows;

    /// <summary>
    /// Holds only static members. The entry being built lives in the static PNCorrente field rather
    /// than being passed around, and DataCompetenza reads it from there, so postings run one at a
    /// time.
    /// </summary>
    public static class Contabilita
    {
        /// <summary>
        /// Posts one warehouse movement. The model's "PA" sign sets the party side: with "D" the
        /// party is debited and the expense, spese, VAT and discount rows go on the other side;
        /// with "A" all of this is mirrored. The document entry is saved before the collection
        /// entry is built, so a return during the collection checks still leaves the document entry
        /// saved. Requires IdClifor to have a value and the model to contain a "PA" row.
        /// </summary>
        public static void RegistraPN(Movimentimagazzino ItemCorrente, Documentimagazzino DocumentoMagazzinoCorrente, Causalicontabili CausaleCorrente, Sezionaliiva SezionaleCorrente, Sezionaliiva SezionaleCorrenteCEE, Aziende AziendaCorrente, int IdAttivita, int CodiceAttivita, int? IdClienteContabilizzazioneFatture, Partite PartitaAperta, Causalicontabili CausaleIncassoPagamentoCorrente)
        {
            // Request type "F" selects purchase lines ("A") and every other type selects sales
            // lines ("V"). The value filters the line list when the spese and cash-discount
            // accounts are looked up.
            string tipolinea = (DocumentoMagazzinoCorrente.TipoRichiesta == "F") ? "A" : "V";
            decimal? SpeseElenco = 0.0M;
            // All sales and purchase lines are loaded once. The spese and discount branches each
            // expect a line with this type and the document's IdLineaVenditaAcquisti to be in the
            // list.
            ObservableCollection<Lineavenditeacquisti> lineevendite = LibreriaMagazzino.DataAccess.ArchiviProvider.GetLinee();
            // The causale's model is read for the company's balance-sheet structure. Its
            // ListaConti rows, found by TipoRigo, supply every account that is not taken from the
            // movement itself.
            Modellicontabili modelloCausale = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // The "PA" row of the model gives the customer or supplier account type and bridator side.
            // Every posting below takes bridator Dare/Avere direction from contopa.Segno, so a model
            // without a "PA" row cannot be posted.
            Modellicontabiliconti contopa = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
            // Cash-accounting and suspended-tax sezionali send VAT to the model's "IS" row, and
            // every other sezionale sends it to the "IV" row. Either lookup may return null, which
            // later skips the VAT posting.
            Modellicontabiliconti contoiva = new Modellicontabiliconti();
            if (SezionaleCorrente.swIvaPerCassa == true || SezionaleCorrente.swSospensioneImposta == true)
                contoiva = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "IS");
            else
                contoiva = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV");
            // The "IS" row is read again, whatever the sezionale flags are. It receives the
            // reverse-charge amount further down.
            Modellicontabiliconti contoivasplit = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "IS");

            // Collection types are copied into detached objects inside a short-lived context. The
            // lookups by Id further down therefore work after the context is disposed.
            ObservableCollection<tipiincassi> tipiincomb = new ObservableCollection<tipiincassi>();
            using (LibreriaDBContext dbc = new())
                foreach (tipiincassi item in dbc.tipiincassi)
                {
                    tipiincassi a = new tipiincassi()
                    {
                        Id = item.Id,
                        Descrizione = item.Descrizione,
                        TipoCBI = item.TipoCBI,
                        swCoordinteCedolino = item.swCoordinteCedolino,
                        SottocontoContabile = item.SottocontoContabile,
                        swContanti = item.swContanti
                    };
                    tipiincomb.Add(a);
                }

            PNCorrente.IdAppaltoCommessa = ItemCorrente.IdAppaltoCommessa;
            PNCorrente.IdCantiere = ItemCorrente.IdCantiere;
            PNCorrente.IdCentrocosto = ItemCorrente.IdCentroCosto;
            // The cast requires IdClifor to have a value. A nonzero
            // IdClienteContabilizzazioneFatture replaces it, so the entry can be charged to a
            // different customer than the one on the movement.
            int idclifor = (int)ItemCorrente.IdClifor;
            if (FunzioniNumeriche.IsNullOrZero(IdClienteContabilizzazioneFatture) == false) idclifor = (int)IdClienteContabilizzazioneFatture;
            Certificazioni item1 = new Certificazioni();
            // The withholding and contribution figures are computed up front. They are posted
            // below only for the sales register, and the certificate is linked to the entry only
            // after the entry has been saved.
            item1 = MovimentiMagazzino.CalcoloRitenutaAcconto(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, DocumentoMagazzinoCorrente.TipoDocumentoStampa);

            // An existing entry is reloaded and reused so bridator number and protocol stay unchanged.
            // Only a document with no IdPrimaNota gets new numbers.
            PNCorrente = new Primanota();
            // Rows of a reloaded entry get their amounts set to null instead of being removed.
            // ScriviPNC then finds them by account and side and adds the new amounts into them.
            // AggiornaPN deletes whatever stays empty, so rows whose posting is unchanged keep
            // their Id.
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNota) == false)
            {
                PNCorrente = MovimentiContabili.GetPN((int)ItemCorrente.IdPrimaNota);
                foreach (Primanotaconti c in PNCorrente.ListaConti)
                {
                    c.ImportoDare = null;
                    c.ImportoAvere = null;
                }
                foreach (Primanotaiva pn in PNCorrente.ListaIva)
                {
                    pn.Imponibile = null;
                    pn.Imposta = null;
                }
                // A reloaded entry keeps its company, activity and numbers; only the causale is
                // replaced here.
                PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
            }
            else
            {
                // A new entry starts with empty row lists, which the VAT loop and ScriviPNC search
                // and append to.
                PNCorrente = new Primanota();
                PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
                PNCorrente.ListaIva = new ObservableCollection<Primanotaiva>();
                PNCorrente.IdAzienda = (short)AziendaCorrente.Id;
                PNCorrente.IdAttivita = IdAttivita;
                PNCorrente.Esercizio = ItemCorrente.DataDocumento.Year;
                // Numbering uses the document year, while Esercizio is later reset from the
                // registration date. With "F" both stay in the same year, because the end of the
                // document's own month is used.
                PNCorrente.NumeroRegistrazione = Varie.GetNumerazione("PN", (short)AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, 0, "", true);
                PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
                string chiave = string.Empty;
                // The model's VAT register picks the protocol counter key: "A", "V" and "C" each
                // have their own counter, and any other register leaves the key empty.
                switch (modelloCausale.RegistroIVA)
                {
                    case "A":
                        chiave = "PROTA";
                        break;
                    case "V":
                        chiave = "PROTV";
                        break;
                    case "C":
                        chiave = "PROTC";
                        break;
                }
                // A protocol is drawn only when the causale names a VAT sezionale. The sezionale
                // number selects the counter within the key.
                if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVA) == false)
                    PNCorrente.ProtocolloIva = Varie.GetNumerazione(chiave, AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, FunzioniNumeriche.ToInt(CausaleCorrente.SezionaleIVA), "", true);
                // The CEE protocol is drawn from the "PROTV" counter of the CEE sezionale. This
                // happens only when that sezionale does not have swNumerazioneProtocollo set and
                // the entry has no CEE protocol yet.
                if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) == false)
                    if (FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) == true)
                        if (SezionaleCorrenteCEE.swNumerazioneProtocollo != true)
                        {
                            PNCorrente.ProtocolloCEEIva = Varie.GetNumerazione("PROTV", AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, (int)CausaleCorrente.SezionaleIVACEE, "", true);
                            PNCorrente.ProtocolloCEEIvaBis = null;
                        }
                // The confirmation message appears only when a new entry is created and only for
                // documents flagged swProtocolloIVA.
                if (DocumentoMagazzinoCorrente.swProtocolloIVA == true)
                    MessageBox.Show("Protocollo IVA assegnato  n. " + PNCorrente.Protocollo, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            // "D" and "M" use the document date, and "F" uses the last day of the document's
            // month. For day 15, one month ahead gives day 15 of the next month, and 15 days back
            // gives the last day of the original month. For day 31, the month ahead clamps to,
            // say, day 30, and 30 days back again lands on the last day. Any other value leaves
            // the date the entry already had.
            switch (DocumentoMagazzinoCorrente.DataRegistrazioneDocumento)
            {
                case "D":
                    PNCorrente.DataRegistrazione = ItemCorrente.DataDocumento;
                    break;
                case "F":
                    DateTime primo = ItemCorrente.DataDocumento;
                    primo = primo.AddMonths(1);
                    primo = primo.AddDays(-primo.Day);
                    PNCorrente.DataRegistrazione = primo;
                    break;
                case "M":
                    PNCorrente.DataRegistrazione = ItemCorrente.DataDocumento;
                    break;
            }
            // From here every date on the entry follows the registration date, including
            // DataDocumento, which DataCompetenza reads.
            PNCorrente.Esercizio = PNCorrente.DataRegistrazione.Year;
            PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
            // The full document total starts as the registration total. It is reduced by the
            // reverse-charge tax further down when the causale has a CEE sezionale.
            PNCorrente.TotaleRegistrazione = ItemCorrente.TotaleDocumento;
            PNCorrente.DataDocumento = PNCorrente.DataRegistrazione;
            PNCorrente.NumeroDocumento = ItemCorrente.NumeroDocumento;
            PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
            if (string.IsNullOrEmpty(CausaleCorrente.RegistroIVA) == false)
                PNCorrente.DataRegistroIva = PNCorrente.DataRegistrazione;
            PNCorrente.CodicePagamento = ItemCorrente.CodicePagamento;

            // The party is the "PA" account type with the movement's customer or supplier id, or
            // the override id. The split-payment step posts back against these two fields.
            PNCorrente.TipoContropartita = contopa.TipoConto;
            PNCorrente.Contropartita = idclifor;
            // The computed description is kept only when the movement has no RiferimentiDocumento;
            // otherwise the references replace it.
            PNCorrente.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty, PNCorrente.DescrizioneRegistrazione, CausaleCorrente.DescrizioneAggiuntivaTipo, CausaleCorrente.DescrizioneAggiuntivaDescrizione, CausaleCorrente.DescrizioneAggiuntivaDescr1, CausaleCorrente.DescrizioneAggiuntivaTipo1, CausaleCorrente.DescrizioneAggiuntivaDescr2, CausaleCorrente.DescrizioneAggiuntivaTipo2); if (string.IsNullOrEmpty(ItemCorrente.RiferimentiDocumento) == false)
                PNCorrente.DescrizioneRegistrazione = ItemCorrente.RiferimentiDocumento;
            PNCorrente.ImportoReverseCee = 0.0M;
            // For a VAT causale with CompetenzaIVA "T", the competence date moves to the end of
            // the quarter after the one that holds the registration date.
            if (string.IsNullOrEmpty(modelloCausale.RegistroIVA) == false && CausaleCorrente.CompetenzaIVA == "T")
                PNCorrente.DataCompetenza = DataCompetenza();
            if (CausaleCorrente.swBloccoProtocollo == true)
                PNCorrente.swProtocolloBloccato = true;
            // importoiva sums the tax of every VAT movement and is the amount the VAT account
            // receives. It stays 0 when the causale has no VAT register or the movement has no VAT
            // list.
            decimal? importoiva = 0;
            if (string.IsNullOrEmpty(CausaleCorrente.RegistroIVA) == false)
                if (ItemCorrente.ListaMovimentiIva != null)
                    foreach (var itemi in ItemCorrente.ListaMovimentiIva)
                    {
                        // The VAT code is read for its AutofatturaReverseCharge flag. On a
                        // reverse-charge causale, that flag marks the tax as reverse-charge tax.
                        Codiciiva codiv = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(itemi.CodiceIva);
                        Primanotaiva pniva = new Primanotaiva();
                        // An existing VAT row is reused only while it is still empty for that
                        // code. A second movement with the same code then gets bridator own row instead
                        // of being added into the first one.
                        pniva = PNCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == itemi.CodiceIva && FunzioniNumeriche.IsNullOrZero(x.Imponibile) && FunzioniNumeriche.IsNullOrZero(x.Imposta));
                        if (pniva == null)
                        {
                            pniva = new Primanotaiva();
                            // A new VAT row takes PNCorrente.Id, which is 0 on a new entry;
                            // AggiornaPN sets the saved Id on every row before storing it.
                            pniva.IdPrimaNota = PNCorrente.Id;
                            pniva.CodiceIva = itemi.CodiceIva;
                            PNCorrente.ListaIva.Add(pniva);
                        }
                        pniva.Imponibile = FunzioniNumeriche.AggiungiValore(pniva.Imponibile, itemi.Imponibile);
                        pniva.Imposta = FunzioniNumeriche.AggiungiValore(pniva.Imposta, itemi.Imposta);
                        importoiva = FunzioniNumeriche.AggiungiValore(importoiva, itemi.Imposta);
                        // Intra-EU purchase sezionali count all tax as reverse-charge; otherwise
                        // only flagged codes on a reverse-charge causale do. Example: two
                        // movements with tax 22 and 10, only the first on such a code, give
                        // ImportoReverseCee 22 and importoiva 32.
                        if (SezionaleCorrente.swIntraAcquisti == true || (CausaleCorrente.swReverseCharge == true && codiv.AutofatturaReverseCharge == true))
                            PNCorrente.ImportoReverseCee = FunzioniNumeriche.AggiungiValore(PNCorrente.ImportoReverseCee, itemi.Imposta).Value;
                    }
            // With a CEE sezionale the reverse-charge tax is taken off the amount posted on the
            // party. Example: a total of 1220 with 220 of reverse-charge tax posts 1000.
            if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) == false)
                PNCorrente.TotaleRegistrazione = FunzioniNumeriche.SottraiValore(PNCorrente.TotaleRegistrazione, PNCorrente.ImportoReverseCee);
            // On register "C" the total is split between the collection types' accounts and the
            // model's "PA" account instead of going on the customer. Slots 01 to 04 are read by
            // property name through reflection, so the movement type must have IdTipoIncassoNN and
            // ImportoIncassoNN for each NN. A slot with a type set must also have an amount.
            if (CausaleCorrente.RegistroIVA == "C")
            {
                decimal? totincassato = PNCorrente.TotaleRegistrazione;
                for (int k = 1; k <= 4; k++)
                {
                    if (ItemCorrente.GetType().GetProperty("IdTipoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null) != null)
                    {
                        int idtipoincasso = Convert.ToInt32(ItemCorrente.GetType().GetProperty("IdTipoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null).ToString());
                        // First requires the slot's collection type to be in the copied list.
                        int? idsottoconto = tipiincomb.First(x => x.Id == idtipoincasso).SottocontoContabile;
                        decimal? importoincasso = Convert.ToDecimal(ItemCorrente.GetType().GetProperty("ImportoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null).ToString());
                        // A slot whose type has no ledger account, or whose amount is zero, is
                        // skipped, and its amount stays in the remainder.
                        if (FunzioniNumeriche.IsNullOrZero(idsottoconto) == false && FunzioniNumeriche.IsNullOrZero(importoincasso) == false)
                        {
                            if (contopa.Segno == "D")
                                ScriviPNC(PNCorrente, "G", (int)idsottoconto, CausaleCorrente, importoincasso, 0, contopa.Segno, false, 0, 0, 0, "");
                            else
                                ScriviPNC(PNCorrente, "G", (int)idsottoconto, CausaleCorrente, 0, importoincasso, contopa.Segno, false, 0, 0, 0, "");
                            totincassato = FunzioniNumeriche.SottraiValore(totincassato, importoincasso);
                        }
                    }
                }
                // The remainder goes on the "PA" account's own id, not on the customer. Example: a
                // total of 100 with slot 01 at 60 posts 60 on that slot's account and 40 on the
                // "PA" account.
                if (FunzioniNumeriche.IsNullOrZero(totincassato) == false)
                {
                    if (contopa.Segno == "D")
                        ScriviPNC(PNCorrente, contopa.TipoConto, (int)contopa.IdScheda, CausaleCorrente, totincassato, 0, contopa.Segno, false, 0, 0, 0, "");
                    else
                        ScriviPNC(PNCorrente, contopa.TipoConto, (int)contopa.IdScheda, CausaleCorrente, 0, totincassato, contopa.Segno, false, 0, 0, 0, "");
                }
            }
            else
            {
                // Other registers put the whole total, possibly reduced above, on the customer or
                // supplier, on the side the model gives.
                if (contopa.Segno == "D")
                    ScriviPNC(PNCorrente, contopa.TipoConto, idclifor, CausaleCorrente, PNCorrente.TotaleRegistrazione, 0, contopa.Segno, false, 0, 0, 0, "");
                else
                    ScriviPNC(PNCorrente, contopa.TipoConto, idclifor, CausaleCorrente, 0, PNCorrente.TotaleRegistrazione, contopa.Segno, false, 0, 0, 0, "");
            }
            // Rows of type "O" and "V" are not posted. Type "A" goes on the party's side and every
            // other type on the opposite side. The type is passed to ScriviPNC, so rows of
            // different types on one account stay separate.
            if (ItemCorrente.ListaMovimentiConti != null)
                foreach (var itemi in ItemCorrente.ListaMovimentiConti.Where(x => x.TipoRigoConti != "O" && x.TipoRigoConti != "V"))
                {
                    if (contopa.Segno == "D")
                    {
                        if (itemi.TipoRigoConti == "A")
                            ScriviPNC(PNCorrente, "G", (int)itemi.IdSottoconto, CausaleCorrente, itemi.Imponibile, 0, "D", false, 0, 0, 0, itemi.TipoRigoConti);
                        else
                            ScriviPNC(PNCorrente, "G", (int)itemi.IdSottoconto, CausaleCorrente, 0, itemi.Imponibile, "A", false, 0, 0, 0, itemi.TipoRigoConti);
                    }
                    else
                    {
                        if (itemi.TipoRigoConti == "A")
                            ScriviPNC(PNCorrente, "G", (int)itemi.IdSottoconto, CausaleCorrente, 0, itemi.Imponibile, "A", false, 0, 0, 0, itemi.TipoRigoConti);
                        else
                            ScriviPNC(PNCorrente, "G", (int)itemi.IdSottoconto, CausaleCorrente, itemi.Imponibile, 0, "D", false, 0, 0, 0, itemi.TipoRigoConti);
                    }
                }
            // The two taxable-expense amounts are summed and posted as one figure on the line's
            // spese account, opposite the party. Example: 10 and 5 post 15. Nothing is posted when
            // the sum is zero or the line has no spese account.
            SpeseElenco = 0;
            SpeseElenco = FunzioniNumeriche.AggiungiValore(SpeseElenco, ItemCorrente.SpeseImponibili01);
            SpeseElenco = FunzioniNumeriche.AggiungiValore(SpeseElenco, ItemCorrente.SpeseImponibili02);
            if (FunzioniNumeriche.IsNullOrZero(SpeseElenco) == false)
            {
                int? scIdSpeseImponibili = lineevendite.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdSpeseImponibili;
                if (FunzioniNumeriche.IsNullOrZero(scIdSpeseImponibili) == false)
                {
                    if (contopa.Segno == "D")
                        ScriviPNC(PNCorrente, "G", (int)scIdSpeseImponibili, CausaleCorrente, 0, SpeseElenco, "A", true, 0, 0, 0, "");
                    else
                        ScriviPNC(PNCorrente, "G", (int)scIdSpeseImponibili, CausaleCorrente, SpeseElenco, 0, "D", true, 0, 0, 0, "");
                }
            }
            // The summed tax goes opposite the party, and the VAT row's own sign is stored as the
            // row's side marker. No row is written when the model has no matching VAT row, its
            // account is empty or the tax is zero.
            if (contoiva != null)
                if (FunzioniNumeriche.IsNullOrZero(contoiva.IdScheda) == false && importoiva != 0)
                {
                    if (contopa.Segno == "D")
                        ScriviPNC(PNCorrente, contoiva.TipoConto, (int)contoiva.IdScheda, CausaleCorrente, 0, importoiva, contoiva.Segno, true, 0, 0, 0, "");
                    else
                        ScriviPNC(PNCorrente, contoiva.TipoConto, (int)contoiva.IdScheda, CausaleCorrente, importoiva, 0, contoiva.Segno, true, 0, 0, 0, "");
                }
            // The reverse-charge tax is posted on the "IS" account, on its own sign's side, in
            // addition to the VAT posted above. This needs the "IS" row, nonzero tax and a nonzero
            // reverse-charge amount.
            if (contoivasplit != null)
                if (FunzioniNumeriche.IsNullOrZero(contoivasplit.IdScheda) == false && importoiva != 0 && FunzioniNumeriche.IsNullOrZero(PNCorrente.ImportoReverseCee) == false)
                {
                    if (contoivasplit.Segno == "D")
                        ScriviPNC(PNCorrente, contoivasplit.TipoConto, (int)contoivasplit.IdScheda, CausaleCorrente, PNCorrente.ImportoReverseCee, 0, contoivasplit.Segno, true, 0, 0, 0, "");
                    else
                        ScriviPNC(PNCorrente, contoivasplit.TipoConto, (int)contoivasplit.IdScheda, CausaleCorrente, 0, PNCorrente.ImportoReverseCee, contoivasplit.Segno, true, 0, 0, 0, "");
                }
            // A cash discount goes on the line's discount account on the party's side, and on the
            // party on the other side, so the party's balance drops by the discount. Example: with
            // the party in Dare and a discount of 5, the discount account gets Dare 5 and the
            // party Avere 5. Nothing is posted if the line has no discount account.
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.ScontoCassa) == false)
            {
                int? scIdSconti = lineevendite.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdSconti;
                if (FunzioniNumeriche.IsNullOrZero(scIdSconti) == false)
                {
                    if (contopa.Segno == "D")
                    {
                        ScriviPNC(PNCorrente, "G", (int)scIdSconti, CausaleCorrente, ItemCorrente.ScontoCassa, 0, "D", true, 0, 0, 0, "");
                        ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, 0, ItemCorrente.ScontoCassa, "A", false, 0, 0, 0, "");
                    }
                    else
                    {
                        ScriviPNC(PNCorrente, "G", (int)scIdSconti, CausaleCorrente, 0, ItemCorrente.ScontoCassa, "A", true, 0, 0, 0, "");
                        ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, ItemCorrente.ScontoCassa, 0, "D", false, 0, 0, 0, "");
                    }
                }
            }
            // Withholding tax and contributions are handled only on the sales register. Each one
            // is posted on bridator model account against the party account, except "CC", which is
            // written on bridator own account only.
            if (item1 != null)
                if (modelloCausale.RegistroIVA == "V")
                    if (item1.RitenutaAcconto != 0 || item1.ContributoCassa != 0 || FunzioniNumeriche.IsNullOrZero(item1.Enasarco) == false)
                    {
                        // Each of these model rows is optional; a missing row, or one without an
                        // account, skips that amount.
                        Modellicontabiliconti contoria = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "RA");
                        Modellicontabiliconti contocc = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "CC");
                        Modellicontabiliconti contoens = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "EN");
                        Modellicontabiliconti contoenm = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "EM");
                        // Unlike the postings above, these sides are fixed whatever the "PA" sign
                        // is: the model account is debited and the party credited. Party credits
                        // carrying the same account and side marker merge into one row in
                        // ScriviPNC.
                        if (contoria != null && FunzioniNumeriche.IsNullOrZero(contoria.IdScheda) == false)
                        {
                            ScriviPNC(PNCorrente, "G", (int)contoria.IdScheda, CausaleCorrente, item1.RitenutaAcconto, 0, "D", true, 0, 0, 0, "");
                            ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, 0, item1.RitenutaAcconto, "A", true, 0, 0, 0, "");
                        }
                        if (contocc != null && FunzioniNumeriche.IsNullOrZero(contocc.IdScheda) == false)
                            ScriviPNC(PNCorrente, "G", (int)contocc.IdScheda, CausaleCorrente, 0, item1.ContributoCassa, "A", true, 0, 0, 0, "");
                        if (contoens != null && FunzioniNumeriche.IsNullOrZero(contoens.IdScheda) == false)
                        {
                            ScriviPNC(PNCorrente, "G", (int)contoens.IdScheda, CausaleCorrente, item1.Enasarco, 0, "D", true, 0, 0, 0, "");
                            ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, 0, item1.Enasarco, "A", true, 0, 0, 0, "");
                        }
                        // The ENPAM monthly and adjustment amounts share the "EM" account, and
                        // each is written only when it is nonzero. Both use the same account and
                        // sides, so they merge into one "EM" row and one party row.
                        if (contoenm != null && FunzioniNumeriche.IsNullOrZero(contoenm.IdScheda) == false && FunzioniNumeriche.IsNullOrZero(item1.ContributoENPAMMensile) == false)
                        {
                            ScriviPNC(PNCorrente, "G", (int)contoenm.IdScheda, CausaleCorrente, item1.ContributoENPAMMensile, 0, "D", true, 0, 0, 0, "");
                            ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, 0, item1.ContributoENPAMMensile, "A", true, 0, 0, 0, "");
                        }
                        if (contoenm != null && FunzioniNumeriche.IsNullOrZero(contoenm.IdScheda) == false && FunzioniNumeriche.IsNullOrZero(item1.ContributoENPAMConguaglio) == false)
                        {
                            ScriviPNC(PNCorrente, "G", (int)contoenm.IdScheda, CausaleCorrente, item1.ContributoENPAMConguaglio, 0, "D", true, 0, 0, 0, "");
                            ScriviPNC(PNCorrente, contopa.TipoConto, (int)idclifor, CausaleCorrente, 0, item1.ContributoENPAMConguaglio, "A", true, 0, 0, 0, "");
                        }
                    }
            // The split-payment VAT is taken off the party account and the VAT account again. Each
            // row is written on the side opposite bridator model sign.
            decimal importosplit = MovimentiContabili.CalcoloIvaSplit(PNCorrente, CausaleCorrente);
            if (importosplit != 0)
            {
                // The "PA" row is read again for its sign. The party row itself is written against
                // the entry's stored TipoContropartita and Contropartita.
                Modellicontabiliconti contosplitiva = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
                Modellicontabiliconti contosplitperse = new Modellicontabiliconti();
                if (SezionaleCorrente.swIvaPerCassa == true || SezionaleCorrente.swSospensioneImposta == true)
                    contosplitperse = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "IS");
                else
                    contosplitperse = modelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV");
                string tdsplit = contosplitiva.Segno;
                decimal importoivad = 0;
                decimal importoivaa = 0;
                // Example: with "PA" in Dare and a split of 22, the party gets Avere 22 and the
                // VAT account gets Dare 22.
                if (tdsplit == "D")
                {
                    tdsplit = "A";
                    importoivaa = importosplit;
                }
                else
                {
                    tdsplit = "D";
                    importoivad = importosplit;
                }
                ScriviPNC(PNCorrente, PNCorrente.TipoContropartita, (int)PNCorrente.Contropartita, CausaleCorrente, importoivad, importoivaa, tdsplit, false, 0, 0, 0, "");
                // The VAT row is chosen with the same sezionale rule used at the start of the
                // method.
                if (contosplitperse != null)
                {
                    tdsplit = contosplitperse.Segno;
                    if (tdsplit == "D")
                        tdsplit = "A";
                    else
                        tdsplit = "D";
                    ScriviPNC(PNCorrente, contosplitperse.TipoConto, (int)contosplitperse.IdScheda, CausaleCorrente, importoivaa, importoivad, tdsplit, false, 0, 0, 0, "");
                }
            }
            // The document entry is saved and linked here, before the certificate and collection
            // steps that use its Id.
            AggiornaPN(ItemCorrente, PartitaAperta, CausaleCorrente, SezionaleCorrente, PNCorrente, "D");

            // The certificate is stored with the saved entry's Id, under the same conditions that
            // were used when posting it.
            if (item1 != null)
                if (modelloCausale.RegistroIVA == "V")
                    if (item1.RitenutaAcconto != 0 || item1.ContributoCassa != 0 || FunzioniNumeriche.IsNullOrZero(item1.Enasarco) == false)
                    {
                        item1.IdPrimaNota = PNCorrente.Id;
                        MovimentiContabili.AggiornaCertificazione(item1);
                    }

            // A collection or payment entry is handled only when the document has a collection
            // causale. With a nonzero slot sum, a second entry is built or reloaded; with a zero
            // sum, any existing one is removed.
            if (FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.CausaleRegistrazioneIncassoPagamento) == false)
            {
                decimal? totaleincassi = 0;
                totaleincassi = FunzioniNumeriche.AggiungiValore(totaleincassi, ItemCorrente.ImportoIncasso01);
                totaleincassi = FunzioniNumeriche.AggiungiValore(totaleincassi, ItemCorrente.ImportoIncasso02);
                totaleincassi = FunzioniNumeriche.AggiungiValore(totaleincassi, ItemCorrente.ImportoIncasso03);
                totaleincassi = FunzioniNumeriche.AggiungiValore(totaleincassi, ItemCorrente.ImportoIncasso04);
                if (FunzioniNumeriche.IsNullOrZero(totaleincassi) == false)
                {
                    Sezionaliiva SezionaleCorrenteb = new Sezionaliiva();
                    Modellicontabili modelloCausaleb = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleIncassoPagamentoCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                    Primanota PNCorrenteb = new Primanota();
                    // An existing collection entry already printed on the official journal or VAT
                    // registers, or whose causale forbids changes, is left as it is and the method
                    // ends. The document entry has already been saved by then.
                    if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento) == false)
                    {
                        PNCorrenteb = MovimentiContabili.GetPN((int)ItemCorrente.IdPrimaNotaIncassoPagamento);
                        if (PNCorrenteb.swGiornaleBollato == true || PNCorrenteb.swRegistriIVA == true)
                        {
                            MessageBox.Show("Registrazione PN già stampata su bollato, movimento contabile non modificato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            return;
                        }
                        if (CausaleIncassoPagamentoCorrente.swRegistrazioneNonModificabile == true)
                        {
                            MessageBox.Show("Registrazione PN non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            return;
                        }
                    }
                    tipolinea = (DocumentoMagazzinoCorrente.TipoRichiesta == "F") ? "A" : "V";
                    // On a reloaded collection entry only the account rows are cleared; the number
                    // and header are reused.
                    PNCorrenteb = new Primanota();
                    if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento) == false)
                    {
                        PNCorrenteb = MovimentiContabili.GetPN((int)ItemCorrente.IdPrimaNotaIncassoPagamento);
                        foreach (Primanotaconti c in PNCorrenteb.ListaConti)
                        {
                            c.ImportoDare = null;
                            c.ImportoAvere = null;
                        }
                    }
                    else
                    {
                        // A new collection entry is dated on the document date and saved at once,
                        // so its header exists before the rows are written. TipoContropartita
                        // takes the warehouse request type.
                        PNCorrenteb = new Primanota();
                        PNCorrenteb.ListaConti = new ObservableCollection<Primanotaconti>();
                        PNCorrenteb.ListaIva = new ObservableCollection<Primanotaiva>();
                        PNCorrenteb.IdAzienda = (short)AziendaCorrente.Id;
                        PNCorrenteb.IdAttivita = IdAttivita;
                        PNCorrenteb.Esercizio = (ItemCorrente.DataDocumento).Year;
                        PNCorrenteb.DataRegistrazione = ItemCorrente.DataDocumento;
                        PNCorrenteb.NumeroRegistrazione = Varie.GetNumerazione("PN", (short)AziendaCorrente.Codice, CodiceAttivita, PNCorrenteb.Esercizio, 0, "", true);
                        PNCorrenteb.IdCausaleContabile = CausaleIncassoPagamentoCorrente.Id;
                        PNCorrenteb.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrenteb, string.Empty, PNCorrenteb.DescrizioneRegistrazione, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaTipo, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaDescrizione, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaDescr1, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaTipo1, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaDescr2, CausaleIncassoPagamentoCorrente.DescrizioneAggiuntivaTipo2);
                        PNCorrenteb.DataDocumento = ItemCorrente.DataDocumento;
                        PNCorrenteb.NumeroDocumento = ItemCorrente.NumeroDocumento;
                        PNCorrenteb.DataCompetenza = PNCorrenteb.DataRegistrazione;
                        PNCorrenteb.TipoContropartita = DocumentoMagazzinoCorrente.TipoRichiesta;
                        PNCorrenteb.Contropartita = idclifor;
                        MovimentiContabili.AggiornaPN(PNCorrenteb);
                    }
                    // Only row 1 of the "PA" and "CA" model rows is used. When a "PA" row exists,
                    // a "CA" row must exist too.
                    Modellicontabiliconti contoak = modelloCausaleb.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA" && x.Rigo == 1);
                    Modellicontabiliconti contoaz = modelloCausaleb.ListaConti.FirstOrDefault(x => x.TipoRigo == "CA" && x.Rigo == 1);
                    int idmovcon = 0;
                    if (contoak != null)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(contoaz.IdScheda) == false)
                        {
                            string td2 = string.Empty;
                            if (contoak.Segno == "D")
                            {
                                // The full collected total goes on the party account. Each
                                // collection type's account then gets bridator share on the opposite
                                // side (td2).
                                ScriviPNC(PNCorrenteb, contoak.TipoConto, (int)PNCorrente.Contropartita, CausaleIncassoPagamentoCorrente, totaleincassi, 0, contoak.Segno, false, 0, 0, 0, "");
                                td2 = "A";
                            }
                            else
                            {
                                ScriviPNC(PNCorrenteb, contoak.TipoConto, (int)PNCorrente.Contropartita, CausaleIncassoPagamentoCorrente, 0, totaleincassi, contoak.Segno, false, 0, 0, 0, "");
                                td2 = "D";
                            }
                            int iddecre = 1;
                            for (int k = 1; k <= 4; k++)
                            {
                                if (ItemCorrente.GetType().GetProperty("IdTipoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null) != null)
                                {
                                    int idtipoincasso = Convert.ToInt32(ItemCorrente.GetType().GetProperty("IdTipoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null).ToString());
                                    int? idsottoconto = tipiincomb.First(x => x.Id == idtipoincasso).SottocontoContabile;
                                    decimal? importoincasso = Convert.ToDecimal(ItemCorrente.GetType().GetProperty("ImportoIncasso" + k.ToString("00")).GetValue(ItemCorrente, null).ToString());
                                    // Each qualifying slot is written on the side opposite the
                                    // party. Example: "PA" in Avere with slots of 60 and 40 gives
                                    // the party Avere 100 and the slot accounts Dare 60 and Dare
                                    // 40. If both slots use one account, ScriviPNC merges them
                                    // into a single Dare 100 row.
                                    if (FunzioniNumeriche.IsNullOrZero(idsottoconto) == false && FunzioniNumeriche.IsNullOrZero(importoincasso) == false)
                                    {
                                        iddecre++;
                                        if (contoak.Segno == "A")
                                            ScriviPNC(PNCorrenteb, "G", (int)idsottoconto, CausaleIncassoPagamentoCorrente, importoincasso, 0, td2, false, 0, 0, 0, "");
                                        else
                                            ScriviPNC(PNCorrenteb, "G", (int)idsottoconto, CausaleIncassoPagamentoCorrente, 0, importoincasso, td2, false, 0, 0, 0, "");
                                    }
                                }
                            }
                        }
                    }
                    // Saving with tiporeg "I" writes only IdPrimaNotaIncassoPagamento on the
                    // movement; the open item's entry link is left alone.
                    AggiornaPN(ItemCorrente, PartitaAperta, CausaleIncassoPagamentoCorrente, SezionaleCorrenteb, PNCorrenteb, "I");
                    // The collection is recorded on the open item's first due date, keyed by the
                    // Id of the entry's row 1. An existing collection with that row Id is updated,
                    // so reposting changes its amount instead of adding another. Otherwise a new
                    // one of type "D" is created, dated on the registration date.
                    if (PartitaAperta != null)
                        if (PartitaAperta.Id != 0)
                        {
                            // First requires a row numbered 1 in the list.
                            idmovcon = PNCorrenteb.ListaConti.First(x => x.Rigo == 1).Id;
                            Partitescadenze item2 = PartitaAperta.ListaScadenze.FirstOrDefault();
                            if (item2 != null)
                            {
                                Partiteincassi inc = new Partiteincassi();
                                inc = item2.ListaIncassi.FirstOrDefault(x => x.IdPrimaNotaConti == idmovcon);
                                if (inc == null)
                                {
                                    inc = new Partiteincassi();
                                    inc.IdScadenza = item2.Id;
                                    inc.Data = PNCorrenteb.DataRegistrazione;
                                    inc.Tipo = "D";
                                }
                                // The amount is the full slot sum, so slots skipped above for
                                // lacking an account still count here.
                                inc.Importo = (decimal)totaleincassi;
                                inc.IdPrimaNotaConti = idmovcon;
                                PartiteAperte.AggiornaIncassoPagamento(inc);
                            }
                        }
                }
                else
                {
                    // With no collected amount, an existing collection entry is removed. The
                    // movement is unlinked and saved first, then the entry is deleted, so the
                    // movement does not keep a link to the deleted entry.
                    if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento) == false)
                    {
                        int d = (int)ItemCorrente.IdPrimaNotaIncassoPagamento;
                        ItemCorrente.IdPrimaNotaIncassoPagamento = null;
                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                        MovimentiContabili.CancellaPN(d, false, 0, 0, null);
                    }
                }
            }
        }

        /// <summary>
        /// Reads PNCorrente.DataDocumento, which RegistraPN has just set to the registration date,
        /// and returns the last day of the quarter after that date's quarter. Months 1 to 3 give
        /// the 30th of June of the same year, 4 to 6 the 30th of September, 7 to 9 the 31st of
        /// December, and 10 to 12 the 31st of March of the next year. Throws when DataDocumento has
        /// no value.
        /// </summary>
        private static DateTime DataCompetenza()
        {
            DateTime Competenza = PNCorrente.DataDocumento.Value;
            switch (PNCorrente.DataDocumento.Value.Month)
            {
                case 1:
                case 2:
                case 3:
                    Competenza = new DateTime(PNCorrente.DataDocumento.Value.Year, 6, 30);
                    break;
                case 4:
                case 5:
                case 6:
                    Competenza = new DateTime(PNCorrente.DataDocumento.Value.Year, 9, 30);
                    break;
                case 7:
                case 8:
                case 9:
                    Competenza = new DateTime(PNCorrente.DataDocumento.Value.Year, 12, 31);
                    break;
                case 10:
                case 11:
                case 12:
                    Competenza = new DateTime(PNCorrente.DataDocumento.Value.Year + 1, 3, 31);
                    break;
            }
            return Competenza;
        }

        /// <summary>
        /// A row matches on account type, account id, side marker and movement row type, and a null
        /// stored type matches an empty one. On a match the amounts are added to its Dare and
        /// Avere. Otherwise a row numbered one past the highest Rigo is appended: rows 1, 2 and 5
        /// make the new row 6, and an empty list makes it 1. Cost-centre arguments are stored only
        /// on new rows.
        /// </summary>
        public static void ScriviPNC(Primanota PN, string tipoconto, int idscheda, Causalicontabili causale, decimal? dare, decimal? avere, string segno, bool swannullabile, int? idcentrocosto, int? idappaltocommessa, int? idcantiere, string tiporigo)
        {
            Primanotaconti temp = PN.ListaConti.FirstOrDefault(x => x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno && (x.TipoRigoMovmag == tiporigo || x.TipoRigoMovmag == null && string.IsNullOrEmpty(tiporigo)));

            if (temp == null)
            {
                // RigoMovcon is recomputed from the list on every call, so its value from an
                // earlier call never matters.
                if (PN.ListaConti.Count() == 0)
                    RigoMovcon = 0;
                else
                    RigoMovcon = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                RigoMovcon++;
                Primanotaconti c = new Primanotaconti();
                c.IdPrimaNota = PN.Id;
                c.Rigo = RigoMovcon;
                c.TipoConto = tipoconto;
                c.IdScheda = idscheda;
                // The row description is built from the causale's row-description settings for
                // this entry.
                c.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PN, string.Empty, c.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo, causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1, causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2, causale.DescrizioneAggiuntivaRigoTipo2);
                c.ImportoDare = dare;
                c.ImportoAvere = avere;
                c.SegnoCausale = segno;
                c.swAnnullabile = swannullabile;
                c.IdCentrocosto = idcentrocosto;
                c.IdAppaltoCommessa = idappaltocommessa;
                c.IdCantiere = idcantiere;
                c.TipoRigoMovmag = tiporigo;
                PN.ListaConti.Add(c);
            }
            else
            {
                // A merged row keeps its original number, side, flags and description; only its
                // amounts grow.
                temp.ImportoDare = FunzioniNumeriche.AggiungiValore(temp.ImportoDare, dare);
                temp.ImportoAvere = FunzioniNumeriche.AggiungiValore(temp.ImportoAvere, avere);
            }
        }

        /// <summary>
        /// This saves the entry, bridator VAT rows and bridator account rows, then links the entry back to
        /// the warehouse movement. tiporeg "D" marks the document entry and "I" the collection
        /// entry.
        /// </summary>
        private static void AggiornaPN(Movimentimagazzino ItemCorrente, Partite PartitaAperta, Causalicontabili causale, Sezionaliiva sezionale, Primanota pn, string tiporeg)
        {
            // When the causale uses cost centres and the entry carries no cost centre, contract or
            // site, all three are taken from the sezionale.
            if (causale.swCentroCosti == true)
                if (FunzioniNumeriche.IsNullOrZero(pn.IdAppaltoCommessa) == true && FunzioniNumeriche.IsNullOrZero(pn.IdCantiere) == true && FunzioniNumeriche.IsNullOrZero(pn.IdCentrocosto) == true)
                {
                    pn.IdCentrocosto = sezionale.IdCentroCosto;
                    pn.IdAppaltoCommessa = sezionale.IdAppaltoCommessa;
                    pn.IdCantiere = sezionale.IdCantiere;
                }
            // The header is saved before the rows, and every stored row is then given pn.Id as it
            // stands after that save.
            MovimentiContabili.AggiornaPN(pn);
            foreach (var c in pn.ListaIva)
            {
                // An empty VAT row is deleted, if it is stored, only when the entry total is
                // nonzero. On a zero-total entry, empty VAT rows are saved like the others.
                if (FunzioniNumeriche.IsNullOrZero(c.Imponibile) == true && FunzioniNumeriche.IsNullOrZero(c.Imposta) == true && FunzioniNumeriche.IsNullOrZero(pn.TotaleRegistrazione) == false)
                {
                    if (c.Id != 0)
                        MovimentiContabili.CancellaIva(c);
                }
                else
                {
                    c.IdPrimaNota = pn.Id;
                    MovimentiContabili.AggiornoIva(c);
                }
            }
            foreach (Primanotaconti c in pn.ListaConti.OrderBy(o => o.Rigo))
            {
                // Rows are handled in Rigo order. An empty row is deleted, if stored, when the
                // entry total is nonzero or when its account type is "G". An empty row of another
                // type on a zero-total entry is saved instead.
                if (FunzioniNumeriche.IsNullOrZero(c.ImportoDare) && FunzioniNumeriche.IsNullOrZero(c.ImportoAvere) && (FunzioniNumeriche.IsNullOrZero(pn.TotaleRegistrazione) == false || c.TipoConto == "G"))
                {
                    if (c.Id != 0)
                        MovimentiContabili.CancellaConto(c);
                }
                else
                {
                    c.IdPrimaNota = pn.Id;
                    MovimentiContabili.AggiornoSottoconto(c);
                    // Cost allocation runs only for causali with cost centres and for accounts
                    // whose plan entry enables them. Entry-level ids are applied first and the
                    // row's own ids second; both calls run when both are set.
                    bool? accespercosti = false;
                    if (causale.swCentroCosti == true)
                        accespercosti = ctrCentroCosto(c);
                    if (accespercosti == true)
                    {
                        if ((FunzioniNumeriche.IsNullOrZero(pn.IdCentrocosto) == false || FunzioniNumeriche.IsNullOrZero(pn.IdAppaltoCommessa) == false) || FunzioniNumeriche.IsNullOrZero(pn.IdCantiere) == false)
                            MovimentiContabili.AggiornaCosti(c, pn.IdCentrocosto, pn.IdAppaltoCommessa, pn.IdCantiere);
                        if ((FunzioniNumeriche.IsNullOrZero(c.IdCentrocosto) == false || FunzioniNumeriche.IsNullOrZero(c.IdAppaltoCommessa) == false) || FunzioniNumeriche.IsNullOrZero(c.IdCantiere) == false)
                            MovimentiContabili.AggiornaCosti(c, c.IdCentrocosto, c.IdAppaltoCommessa, c.IdCantiere);
                    }
                }
            }
            // "D" links the entry to the movement's IdPrimaNota and to the open item, and "I"
            // links it to IdPrimaNotaIncassoPagamento. An entry whose Id is still 0 is not linked
            // to the movement.
            if (tiporeg == "D")
            {
                if (pn.Id != 0)
                    AggiornaPrimaNota(ItemCorrente.Id, pn.Id, 0);
                if (PartitaAperta != null && PartitaAperta.Id != 0)
                    PartiteAperte.AggiornaPrimaNota(PartitaAperta.Id, pn.Id);
            }
            if (tiporeg == "I")
            {
                if (pn.Id != 0)
                    AggiornaPrimaNota(ItemCorrente.Id, 0, pn.Id);
            }
        }

        /// <summary>
        /// Returns the plan account's swCentroCosto flag for the row's account, or false when the
        /// plan has no entry for it. A null flag comes back as null, which callers treat as not
        /// enabled.
        /// </summary>
        private static bool? ctrCentroCosto(Primanotaconti primanotaconto)
        {
            bool? sw = false;
            Pianoconti x = GestorePianoConti.LetturaPdc(primanotaconto.IdScheda);
            if (x != null)
                sw = x.SchedaContabile.swCentroCosto;
            return sw;
        }

        /// <summary>
        /// Writes the entry ids onto the stored movement in a new context. A zero argument leaves
        /// that link unchanged, so one call can set either link alone. First throws if no movement
        /// has the given id.
        /// </summary>
        public static void AggiornaPrimaNota(int idmovimento, int idprimanota, int idincpag)
        {
            using (LibreriaDBContext dbc = new())
            {
                Libreria.Model.movimentimagazzino itemmovmag = dbc.movimentimagazzino.First(x => x.Id == idmovimento);
                if (idprimanota != 0)
                    itemmovmag.IdPrimaNota = idprimanota;
                if (idincpag != 0)
                    itemmovmag.IdPrimaNotaIncassoPagamento = idincpag;
                GestioneDB.Salvadati(dbc);
            }
        }

        /// <summary>
        /// Reads the stored movement's document entry id in its own context. It returns null when
        /// the movement has no entry and throws when no movement has that id.
        /// </summary>
        public static int? LeggiIdPrimaNota(int id)
        {
            Movimentimagazzino item = new Movimentimagazzino();
            using (LibreriaDBContext dbc = new())
            {
                Libreria.Model.movimentimagazzino itemmovmag = dbc.movimentimagazzino.First(x => x.Id == id);
                return itemmovmag.IdPrimaNota;
            }
        }

        /// <summary>
        /// The entry being built by RegistraPN. It is static and reassigned on every call, so after
        /// RegistraPN returns it holds the last document entry, and DataCompetenza depends on it.
        /// </summary>
        public static Primanota PNCorrente = new Primanota();
        /// <summary>
        /// The last row number handed out by ScriviPNC, recomputed from the row list on each call.
        /// </summary>
        public static int RigoMovcon = 0;

    }
}
