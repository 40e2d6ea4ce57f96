/*
 * Generates the cash collection or payment entries that follow a ledger registration, using the
 * view model's current company, activity, yearly data, registration, causal and open item.
 * IncassoPagamentoImmediato reads the causal named by CausaleCorrente.CausaleIncassoPagamento and
 * loads its account template. It then builds new registrations whose rows mirror the template
 * lines "PA" and "CA", plus optional extra rows that depend on whether the counterparty type is
 * "C" or "F". When RegimeContabile is "C" and a payment code is set, it writes one registration
 * per instalment of PartitaAperta. Otherwise, for payments with no condition or with payment type
 * "CO", it writes one registration for the net total. Each path saves the header through
 * MovimentiContabili.AggiornaPN before adding rows, then records a collection against an
 * instalment through PartiteAperte.AggiornaIncassoPagamento.
 */
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Modules.DatiAziende.Entita;
using Primanota.Controller;
using Primanota.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Primanota.VVModel
{
    /// <summary>
    /// View model holding the current selections and lookup tables that IncassoPagamentoImmediato
    /// reads; the caller must fill them before the method runs, because several of them are
    /// dereferenced without null checks.
    /// </summary>
    public class PrimanotaVVM: ZENRELORModel
    {
        /// <summary>
        ///  Pprorpietà valori correnti passati dai massimi
        /// </summary>
        public Primanota.Model.Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Its Codice, cast to int together with the company Codice, selects the numbering sequence
        /// passed to Varie.GetNumerazione.
        /// </summary>
        public Primanota.Model.Aziendeattivita AttivitaCorrente { get; set; }
        /// <summary>
        /// Only RegimeContabile is read here; the value "C", together with a payment code, sends
        /// the work to the per-instalment path.
        /// </summary>
        public Primanota.Model.Aziendeattivitadatiannuali DatiAnnuali { get; set; }
        /// <summary>
        /// The source registration: its header fields are copied into each new entry, its Id
        /// becomes IdPrimaNotaIvaperCassa, and its Contropartita is the account of row 1, so
        /// Contropartita must have a value whenever rows are written.
        /// </summary>
        public LibreriaContabilita.Model.Primanota PNCorrente { get; set; }
        /// <summary>
        /// Only CausaleIncassoPagamento is read: the code of the causal, looked up in ListaCausali,
        /// whose template drives the new entries; when it is empty, no entry is produced.
        /// </summary>
        public LibreriaContabilita.Model.Causalicontabili CausaleCorrente { get; set; }
        /// <summary>
        /// Read only by the single-entry path, which runs only when this Id is non-zero.
        /// </summary>
        public LibreriaContabilita.Model.Sezionaliiva SezionaleCorrente { get; set; }
        public string TipoConto { get; set; }
        /// <summary>
        /// Receives the account picked in WPFPrimanotaIncpagSottoconto, which is given this view
        /// model; it is set to null before the dialog opens so that an earlier pick cannot be taken
        /// as the answer.
        /// </summary>
        public LibreriaContabilita.Model.Pianoconti ItemSottoconto { get; set; }
        /// <summary>
        /// Caption set to "Sottoconto cassa" just before the account dialog opens.
        /// </summary>
        public string LabelSottocontoIncpag { get; set; }
       /// <summary>
       /// Fine Proprietà valori correnti
       /// </summary>
        /// <summary>
        /// Proprita partite 
        /// </summary>
        public PartiteAperte.Partite PartitaAperta { get; set; }
        public ObservableCollection<PartiteAperte.Scadenze> ListaScadenze { get; set; }
        /// <summary>
        /// Propreità primanota
        /// </summary>
        public LibreriaContabilita.Model.Certificazioni CertificazioneCorrente { get; set; }
        /// <summary>
        /// Proprietà Tabelle
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausali { get; set; }
        /// <summary>
        /// Searched by PNCorrente.CodicePagamento in the single-entry path; finding no match counts
        /// as an immediate payment.
        /// </summary>
        public ObservableCollection<Primanota.Model.Tipipagamenti> ListaCondizioniPagamento { get; set; }
        /// <summary>
        /// Matched by Id against the condition's IdTabTipoPagamento; a type whose Codice is "CO"
        /// also counts as an immediate payment.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiEffetti { get; set; }
        /// <summary>
        /// When true, neither path writes anything, so editing a registration never generates a
        /// second set of cash entries.
        /// </summary>
        public bool swModifica { get; set; }

        /// <summary>
        /// Writes the follow-up entries for PNCorrente and does nothing when PNCorrente or
        /// CausaleCorrente is null. Each new entry is saved header first; then each row is added to
        /// ListaConti and passed to AggiornoSottoconto; last, a Partiteincassi record of type "D"
        /// ties an instalment to row 1.
        /// </summary>
        private void IncassoPagamentoImmediato()
        {
            if (PNCorrente != null && CausaleCorrente != null)
            {
                // The per-instalment path needs four things: the causal names a collection/payment
                // causal, the entry has a payment code, the regime is "C", and the entry is not
                // being edited. Any other combination falls to the else branch, which re-checks
                // bridator own conditions.
                if (!string.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) &&
                    !string.IsNullOrEmpty(PNCorrente.CodicePagamento) &&
                    DatiAnnuali.RegimeContabile == "C" &&
                    !swModifica)
                {
                    // First throws if ListaCausali holds no causal with that code, so the list
                    // must contain every code a causal can name.
                    var causaleIncassoPagamento = ListaCausali
                        .Where(dati => dati.Codice == CausaleCorrente.CausaleIncassoPagamento)
                        .First();
                    // The template is read for the causal's IdModellicontabili and the company's
                    // StrutturaBilancio; its ListaConti lines give the type, sign and account for
                    // each row built below.
                    var modelloincpag = ArchiviProvider.LeggiModelloCausale(causaleIncassoPagamento.IdModellicontabili,
                        AziendaCorrente.StrutturaBilancio);
                    // Row 1 takes its type and sign from the first "PA" line on row 1, but its
                    // account always comes from PNCorrente.Contropartita; row 2 follows the first
                    // "CA" line on row 1, including its account.
                    var rigoincpag1 = modelloincpag.ListaConti
                        .Where(dati => dati.TipoRigo == "PA" && dati.Rigo == 1)
                        .FirstOrDefault();
                    var rigoincpag2 = modelloincpag.ListaConti
                        .Where(dati => dati.TipoRigo == "CA" && dati.Rigo == 1)
                        .FirstOrDefault();

                    // Scratch values reused for every optional row 3 or 4; despite the name, this
                    // variable also carries row 4's account.
                    int tipoSottoContoRigo3 = 0;
                    string tipoConto = String.Empty;
                    string segno = String.Empty;

                    // Without both template lines nothing at all is written, not even the entry
                    // headers.
                    if (rigoincpag1 != null && rigoincpag2 != null)
                    {
                        // Example: an open item with two instalments produces two separate
                        // entries, each dated on its own instalment and carrying that instalment's
                        // amount, plus one collection record per instalment.
                        foreach (var scadenza in PartitaAperta.ListaScadenze)
                        {
                            // aggiorno PN anche con contropartita Cassa
                            LibreriaContabilita.Model.Primanota primanota = new LibreriaContabilita.Model.Primanota();
                            primanota.ListaConti = new ObservableCollection<Primanotaconti>();
                            primanota.ListaIva = new ObservableCollection<Primanotaiva>();
                            // intestazione prima nota Incasso/Pagamento immendiato
                            primanota.IdAzienda = PNCorrente.IdAzienda;
                            primanota.IdAttivita = PNCorrente.IdAttivita;
                            // The year comes from the instalment date, not from
                            // PNCorrente.Esercizio; for instance, instalments in two different
                            // years take numbers from two different yearly sequences.
                            primanota.Esercizio = scadenza.Data.Year;
                            primanota.DataRegistrazione = scadenza.Data;
                            // The registration number is drawn per cash entry, using the
                            // instalment's year, so each entry gets bridator own number in bridator own
                            // year's sequence.
                            primanota.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, primanota.Esercizio,0,"",true);
                            primanota.IdCausaleContabile = causaleIncassoPagamento.Id;
                            primanota.DescrizioneRegistrazione= PNCorrente.DescrizioneRegistrazione;
                            primanota.DataDocumento = PNCorrente.DataDocumento;
                            primanota.NumeroDocumento = PNCorrente.NumeroDocumento;
                            // The competence date stays the source registration date even when the
                            // instalment falls in a later year.
                            primanota.DataCompetenza = PNCorrente.DataRegistrazione;
                            primanota.IdCentrocosto = PNCorrente.IdCentrocosto;
                            primanota.IdAppaltoCommessa = PNCorrente.IdAppaltoCommessa;
                            primanota.IdCantiere = PNCorrente.IdCantiere;
                            // Links the cash entry back to the source registration.
                            primanota.IdPrimaNotaIvaperCassa = PNCorrente.Id;
                            primanota.TipoContropartita = PNCorrente.TipoContropartita;
                            primanota.Contropartita = PNCorrente.Contropartita;
                            // The header is saved before any row exists, and the rows below copy
                            // primanota.Id after this call. If no account is obtained for row 2,
                            // this saved header remains without rows.
                            MovimentiContabili.AggiornaPN(primanota);
                            // rigoincpag2 is a single object fetched before the loop, so an
                            // account chosen here is stored on it, and later instalments reuse
                            // that account without asking again.
                            if (FunzioniNumeriche.IsNullOrZero(rigoincpag2.IdScheda))
                            {
                                // chiedo il sottoconto di DARE/AVERE Incasso/Pagamento immediato 
                                // solo se è vuoto perchè il conto dipende dalla Condizione di Pagamento
                                WPFPrimanotaIncpagSottoconto winpc = new WPFPrimanotaIncpagSottoconto(this);
                                LabelSottocontoIncpag = "Sottoconto cassa";
                                ItemSottoconto = null;
                                winpc.ShowDialog();

                                // The dialog counts as accepted when DialogResult is null or true.
                                // Cancelling, or accepting with nothing selected, leaves IdScheda
                                // empty; this instalment then gets no rows, and the next
                                // instalment asks again.
                                if ((winpc.DialogResult == null || winpc.DialogResult.Value) && 
                                     ItemSottoconto != null)
                                {
                                     rigoincpag2.IdScheda = ItemSottoconto.Id;
                                }
                            }
                            // scrivo movimenti solo se sappiamo quale conto devo usare 
                            // sia sulla parte 1 sia sulla parte 2
                            if (!FunzioniNumeriche.IsNullOrZero(rigoincpag2.IdScheda))
                            {
                                // rigo1 sottoconto principale
                                Primanotaconti rigo1 = new Primanotaconti();
                                // Rows are built only once row 2's account is known. Rows 1 and 2
                                // carry the same amount, each on the side given by its template
                                // line's Segno, where any value other than "D" means Avere.
                                rigo1.IdPrimaNota = primanota.Id;
                                rigo1.Rigo = 1;
                                rigo1.TipoConto = rigoincpag1.TipoConto;
                                rigo1.IdScheda = PNCorrente.Contropartita.Value;
                                // Example: with the "PA" line signed "D" and the "CA" line signed
                                // otherwise, an instalment of 500 gives row 1 Dare 500 and row 2
                                // Avere 500.
                                if (rigoincpag1.Segno == "D")
                                {
                                    rigo1.ImportoDare = scadenza.Importo;
                                }
                                else
                                {
                                    rigo1.ImportoAvere = scadenza.Importo;
                                }
                                rigo1.SegnoCausale = rigoincpag1.Segno;
                                primanota.ListaConti.Add(rigo1);
                                // AggiornoSottoconto runs after the row is added. Bridator Id is read
                                // later (rigo1.Id) to link the collection record.
                                MovimentiContabili.AggiornoSottoconto(rigo1);
                                // dalla causale leggo il primo sottoconto e l'ultimo sottoconto
                                Primanotaconti rigo2 = new Primanotaconti();
                                // Row 2's account comes from the template line, which may just
                                // have been filled by the dialog.
                                rigo2.IdPrimaNota = primanota.Id;
                                rigo2.Rigo = 2;
                                rigo2.TipoConto = rigoincpag2.TipoConto;
                                rigo2.IdScheda = rigoincpag2.IdScheda.Value;
                                if (rigoincpag2.Segno == "D")
                                {
                                    rigo2.ImportoDare = scadenza.Importo;
                                }
                                else
                                {
                                    rigo2.ImportoAvere = scadenza.Importo;
                                }
                                rigo2.SegnoCausale = rigoincpag2.Segno;
                                primanota.ListaConti.Add(rigo2);
                                MovimentiContabili.AggiornoSottoconto(rigo2);

                                // Customer counterparty: optional extra rows come from template
                                // lines "RS" (row 3) and "RC" (row 4). A row is written only when
                                // bridator template line has a non-zero account.
                                if (PNCorrente.TipoContropartita == "C")
                                {
                                    // Reset before each lookup so that a value from an earlier row
                                    // or instalment cannot leak into this one.
                                    tipoSottoContoRigo3 = 0;
                                    tipoConto = String.Empty;
                                    segno = String.Empty;

                                    // If the template has several "RS" lines, only the first one
                                    // is used.
                                    if (modelloincpag.ListaConti.
                                        Where(x => x.TipoRigo == "RS").Count() != 0)
                                    {
                                        // leggo cliente rigo 3
                                        var rigo3cliente = modelloincpag.ListaConti
                                        .Where(dati => dati.TipoRigo == "RS")
                                        .First();

                                        tipoSottoContoRigo3 = FunzioniNumeriche.ToInt(rigo3cliente.IdScheda);
                                        tipoConto = rigo3cliente.TipoConto;
                                        segno = rigo3cliente.Segno;
                                    }

                                    // A missing "RS" line leaves the value at 0, and so does one
                                    // whose IdScheda converts to 0; either way, row 3 is skipped.
                                    if (tipoSottoContoRigo3 != 0)
                                    {
                                        // rigo3 sottoconto secondario
                                        Primanotaconti rigo3 = new Primanotaconti();
                                        rigo3.IdPrimaNota = primanota.Id;
                                        rigo3.Rigo = 3;
                                        rigo3.TipoConto = tipoConto;
                                        rigo3.IdScheda = tipoSottoContoRigo3;
                                        if (segno == "D")
                                        {
                                            rigo3.ImportoDare = scadenza.Importo;
                                        }
                                        else
                                        {
                                            rigo3.ImportoAvere = scadenza.Importo;
                                        }
                                        rigo3.SegnoCausale = segno;
                                        primanota.ListaConti.Add(rigo3);
                                        MovimentiContabili.AggiornoSottoconto(rigo3);
                                    }

                                    // Cleared again so that, when no "RC" line exists, row 4 is
                                    // not written with row 3's account.
                                    tipoSottoContoRigo3 = 0;
                                    tipoConto = String.Empty;
                                    segno = String.Empty;

                                    if (modelloincpag.ListaConti.
                                        Where(x => x.TipoRigo == "RC").Count() != 0)
                                    {
                                        // leggo cliente rigo 4
                                        var rigo4cliente = modelloincpag.ListaConti
                                        .Where(dati => dati.TipoRigo == "RC")
                                        .First();

                                        tipoSottoContoRigo3 = FunzioniNumeriche.ToInt(rigo4cliente.IdScheda);
                                        tipoConto = rigo4cliente.TipoConto;
                                        segno = rigo4cliente.Segno;
                                    }

                                    // Row 4 keeps the number 4 even when row 3 was skipped.
                                    if (tipoSottoContoRigo3 != 0)
                                    {
                                        // rigo4 sottoconto secondario
                                        Primanotaconti rigo4 = new Primanotaconti();
                                        rigo4.IdPrimaNota = primanota.Id;
                                        rigo4.Rigo = 4;
                                        rigo4.TipoConto = tipoConto;
                                        rigo4.IdScheda = tipoSottoContoRigo3;
                                        if (segno == "D")
                                        {
                                            rigo4.ImportoDare = scadenza.Importo;
                                        }
                                        else
                                        {
                                            rigo4.ImportoAvere = scadenza.Importo;
                                        }
                                        rigo4.SegnoCausale = segno;
                                        primanota.ListaConti.Add(rigo4);
                                        MovimentiContabili.AggiornoSottoconto(rigo4);
                                    }
                                }

                                // A supplier counterparty follows the same pattern as the customer
                                // one, with "CS" for row 3 and "CO" for row 4; any other
                                // counterparty type gets only rows 1 and 2.
                                if (PNCorrente.TipoContropartita == "F")
                                {
                                    tipoSottoContoRigo3 = 0;
                                    tipoConto = String.Empty;
                                    segno = String.Empty;

                                    if (modelloincpag.ListaConti.
                                        Where(x => x.TipoRigo == "CS").Count() != 0)
                                    {
                                        // leggo fornitore rigo 3
                                        var rigo3fornitore = modelloincpag.ListaConti
                                        .Where(dati => dati.TipoRigo == "CS")
                                        .First();

                                        tipoSottoContoRigo3 = FunzioniNumeriche.ToInt(rigo3fornitore.IdScheda);
                                        tipoConto = rigo3fornitore.TipoConto;
                                        segno = rigo3fornitore.Segno;
                                    }

                                    // Written only when the "CS" line exists and its account
                                    // converts to a non-zero value.
                                    if (tipoSottoContoRigo3 != 0)
                                    {
                                        // rigo3 sottoconto secondario
                                        Primanotaconti rigo3 = new Primanotaconti();
                                        rigo3.IdPrimaNota = primanota.Id;
                                        rigo3.Rigo = 3;
                                        rigo3.TipoConto = tipoConto;
                                        rigo3.IdScheda = tipoSottoContoRigo3;
                                        if (segno == "D")
                                        {
                                            rigo3.ImportoDare = scadenza.Importo;
                                        }
                                        else
                                        {
                                            rigo3.ImportoAvere = scadenza.Importo;
                                        }
                                        rigo3.SegnoCausale = segno;
                                        primanota.ListaConti.Add(rigo3);
                                        MovimentiContabili.AggiornoSottoconto(rigo3);
                                    }

                                    // Cleared so that, when no "CO" line exists, row 3's account
                                    // does not reappear on row 4.
                                    tipoSottoContoRigo3 = 0;
                                    tipoConto = String.Empty;
                                    segno = String.Empty;

                                    if (modelloincpag.ListaConti.
                                        Where(x => x.TipoRigo == "CO").Count() != 0)
                                    {
                                        // leggo fornitore rigo 4
                                        var rigo4fornitore = modelloincpag.ListaConti
                                        .Where(dati => dati.TipoRigo == "CO")
                                        .First();

                                        tipoSottoContoRigo3 = FunzioniNumeriche.ToInt(rigo4fornitore.IdScheda);
                                        tipoConto = rigo4fornitore.TipoConto;
                                        segno = rigo4fornitore.Segno;
                                    }

                                    // Written only when the "CO" line exists and its account
                                    // converts to a non-zero value.
                                    if (tipoSottoContoRigo3 != 0)
                                    {
                                        // rigo4 sottoconto secondario
                                        Primanotaconti rigo4 = new Primanotaconti();
                                        rigo4.IdPrimaNota = primanota.Id;
                                        rigo4.Rigo = 4;
                                        rigo4.TipoConto = tipoConto;
                                        rigo4.IdScheda = tipoSottoContoRigo3;
                                        if (segno == "D")
                                        {
                                            rigo4.ImportoDare = scadenza.Importo;
                                        }
                                        else
                                        {
                                            rigo4.ImportoAvere = scadenza.Importo;
                                        }
                                        rigo4.SegnoCausale = segno;
                                        primanota.ListaConti.Add(rigo4);
                                        MovimentiContabili.AggiornoSottoconto(rigo4);
                                    }
                                }

                                // aggiorno partitaincassi
                                PartiteAperte.Partiteincassi partitaincasso = new PartiteAperte.Partiteincassi();
                                // The record points at the loop's current instalment and is
                                // reached only when rows were written, since it needs rigo1.Id.
                                partitaincasso.IdScadenza = scadenza.Id;
                                // The date is the source registration date, not the instalment
                                // date used for the cash entry.
                                partitaincasso.Data = PNCorrente.DataRegistrazione;
                                // Each instalment is closed for bridator full amount, and the
                                // collection is tied to row 1 (the party side).
                                partitaincasso.Tipo = "D";
                                partitaincasso.Importo = scadenza.Importo;
                                partitaincasso.IdPrimaNotaConti = rigo1.Id;
                                // Called once for each instalment that received rows.
                                PartiteAperte.AggiornaIncassoPagamento(partitaincasso);
                            }
                        }
                    }
                }
                else
                {
                    // incasso o pagameno immediato
                    if (!string.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) &&
                        !swModifica &&
                        SezionaleCorrente.Id != 0)
                    {

                        // verifico se esiste la condizione di pagamento
                        Tipipagamenti condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                        // The null check sits inside the predicate, so a missing payment condition
                        // gives a null type instead of an exception.
                        GestioneTabelle.Tabelle tipoPagamento = ListaTipiEffetti.Where(dati => condizionepagamento != null && dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();
                        // The payment counts as immediate when no condition matches
                        // PNCorrente.CodicePagamento, when the matched condition has no Codice, or
                        // when its payment type's Codice is "CO"; any other condition produces
                        // nothing here.
                        if (condizionepagamento == null || string.IsNullOrEmpty(condizionepagamento.Codice) || // non ho codice
                            (tipoPagamento != null && tipoPagamento.Codice == "CO"))
                        {
                            // The amount starts from the registration total and is passed through
                            // SottraiValore with RitenutaAcconto, Enasarco and the two ENPAM
                            // fields, so CertificazioneCorrente must be set before this path runs.
                            decimal? importo = PNCorrente.TotaleRegistrazione;
                            importo = FunzioniNumeriche.SottraiValore(importo, CertificazioneCorrente.RitenutaAcconto);
                            importo = FunzioniNumeriche.SottraiValore(importo, CertificazioneCorrente.Enasarco);
                            importo = FunzioniNumeriche.SottraiValore(importo, CertificazioneCorrente.ContributoENPAMMensile);
                            importo = FunzioniNumeriche.SottraiValore(importo, CertificazioneCorrente.ContributoENPAMConguaglio);
                            // As in the other path, First requires the causal code to be present
                            // in ListaCausali.
                            var causaleIncassoPagamento = ListaCausali
                                .Where(dati => dati.Codice == CausaleCorrente.CausaleIncassoPagamento)
                                .First();
                            var modelloincpag = ArchiviProvider.LeggiModelloCausale(causaleIncassoPagamento.IdModellicontabili,
                                AziendaCorrente.StrutturaBilancio);

                            // aggiorno PN anche con contropartita Cassa
                            LibreriaContabilita.Model.Primanota primanota = new LibreriaContabilita.Model.Primanota();
                            primanota.ListaConti = new ObservableCollection<Primanotaconti>();
                            primanota.ListaIva = new ObservableCollection<Primanotaiva>();
                            // intestazione prima nota Incasso/Pagamento immendiato
                            primanota.IdAzienda = PNCorrente.IdAzienda;
                            primanota.IdAttivita = PNCorrente.IdAttivita;
                            // Unlike the per-instalment path, the year and date here are those of
                            // the source registration, so there is a single number from
                            // PNCorrente's year.
                            primanota.Esercizio = PNCorrente.Esercizio;
                            primanota.DataRegistrazione = PNCorrente.DataRegistrazione;
                            primanota.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, primanota.Esercizio, 0, "", true);
                            primanota.IdCausaleContabile = causaleIncassoPagamento.Id;
                            primanota.DescrizioneRegistrazione = PNCorrente.DescrizioneRegistrazione;
                            primanota.DataDocumento = PNCorrente.DataDocumento;
                            primanota.NumeroDocumento = PNCorrente.NumeroDocumento;
                            primanota.DataCompetenza = PNCorrente.DataRegistrazione;
                            primanota.IdCentrocosto = PNCorrente.IdCentrocosto;
                            primanota.IdAppaltoCommessa = PNCorrente.IdAppaltoCommessa;
                            primanota.IdCantiere = PNCorrente.IdCantiere;
                            primanota.IdPrimaNotaIvaperCassa = PNCorrente.Id;
                            primanota.TipoContropartita = PNCorrente.TipoContropartita;
                            primanota.Contropartita = PNCorrente.Contropartita;
                            // As above, the header is saved first so the rows can carry bridator Id.
                            MovimentiContabili.AggiornaPN(primanota);

                                // dalla causale leggo il primo sottoconto e l'ultimo sottoconto
                                var rigoincpag1 = modelloincpag.ListaConti
                                    .Where(dati => dati.TipoRigo == "PA" && dati.Rigo == 1)
                                    .FirstOrDefault();
                                // As before, only the first "PA" and "CA" lines on row 1 of the
                                // template are used.
                                var rigoincpag2 = modelloincpag.ListaConti
                                    .Where(dati => dati.TipoRigo == "CA" && dati.Rigo == 1)
                                    .FirstOrDefault();

                                // Stays 0 when rows 1 and 2 are not written, and that 0 is then
                                // the value the collection record links to.
                                int idRigo1 = 0;

                                // No dialog is shown on this path: if the "CA" line has no
                                // account, the header saved above stays without rows.
                                if (rigoincpag1 != null && rigoincpag2 != null)
                                {
                                if (!FunzioniNumeriche.IsNullOrZero(rigoincpag2.IdScheda))
                                {
                                    // rigo1 sottoconto principale
                                    Primanotaconti rigo1 = new Primanotaconti();
                                    rigo1.IdPrimaNota = primanota.Id;
                                    rigo1.Rigo = 1;
                                    rigo1.TipoConto = rigoincpag1.TipoConto;
                                    // Row 1's account is again the source Contropartita, and both
                                    // rows receive the full net amount.
                                    rigo1.IdScheda = PNCorrente.Contropartita.Value;
                                    if (rigoincpag1.Segno == "D")
                                    {
                                        rigo1.ImportoDare = importo;
                                    }
                                    else
                                    {
                                        rigo1.ImportoAvere = importo;
                                    }
                                    rigo1.SegnoCausale = rigoincpag1.Segno;
                                    primanota.ListaConti.Add(rigo1);
                                    MovimentiContabili.AggiornoSottoconto(rigo1);
                                    // Read after AggiornoSottoconto and kept for the collection
                                    // record below.
                                    idRigo1 = rigo1.Id;

                                    Primanotaconti rigo2 = new Primanotaconti();
                                    rigo2.IdPrimaNota = primanota.Id;
                                    rigo2.Rigo = 2;
                                    rigo2.TipoConto = rigoincpag2.TipoConto;
                                    rigo2.IdScheda = rigoincpag2.IdScheda.Value;
                                    if (rigoincpag2.Segno == "D")
                                    {
                                        rigo2.ImportoDare = importo;
                                    }
                                    else
                                    {
                                        rigo2.ImportoAvere = importo;
                                    }
                                    rigo2.SegnoCausale = rigoincpag2.Segno;
                                    primanota.ListaConti.Add(rigo2);
                                    MovimentiContabili.AggiornoSottoconto(rigo2);
                                }
                                }

                                // The collection is recorded only for an open item with a non-zero
                                // Id, and it runs even when no rows were written.
                                if (PartitaAperta != null && PartitaAperta.Id != 0)
                                {
                                    // Only the first instalment is settled, for the whole net
                                    // amount; for example, an item with instalments of 400 and 600
                                    // gets one collection for the net total against the 400
                                    // instalment.
                                    PartiteAperte.Partitescadenze scadenza = PartitaAperta.ListaScadenze.Select(dati => dati).FirstOrDefault();
                                    if (scadenza != null)
                                    {
                                        PartiteAperte.Partiteincassi partitaincasso = new PartiteAperte.Partiteincassi();
                                        partitaincasso.IdScadenza = scadenza.Id;
                                        partitaincasso.Data = PNCorrente.DataRegistrazione;
                                        partitaincasso.Tipo = "D";
                                        // importo must have a value here, because Value is read.
                                        partitaincasso.Importo = importo.Value;
                                        partitaincasso.IdPrimaNotaConti = idRigo1;
                                        PartiteAperte.AggiornaIncassoPagamento(partitaincasso);
                                    }
                                }
                            }

                    }
                }
            }
        }

    }
}
