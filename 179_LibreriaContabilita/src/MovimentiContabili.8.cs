/*
 * Generates, deletes and totals cash-basis VAT entries ("IVA per cassa") in the ledger.
 * GestioneIvaPerCassa walks the open items settled by the current collection or payment entry. For
 * each settled invoice whose VAT section uses cash-basis accounting, it saves a new ledger entry
 * scaled to the amount actually collected, then its VAT lines and, where the model allows, two
 * account lines. Each new entry stores the current entry's Id in IdPrimaNotaIvaperCassa, and
 * CancellaIvaPerCassa reads entries by that same Id to delete them and optionally roll back their
 * numbering. CalcoloIvaSplit separately sums the split-payment tax of a sales entry.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Data;
using static LibreriaContabilita.DataAccess.ArchiviProvider;
using Libreria;
using System.Windows.Controls;
using System.Runtime.CompilerServices;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Microsoft.Data.SqlClient;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Creates one cash-basis VAT entry for each collection line of PNCorrente that settles an
        /// invoice in a cash-basis VAT section. The new entry uses the payment causale named by
        /// CausaleCorrente.CausaleIncassoPagamento. It takes its date, description and cost
        /// references from PNCorrente, and its document data and counterpart from the invoice.
        /// Numbers come from GetNumerazione, and the entry is saved with AggiornaPN. The protocol
        /// it receives is written back onto the collection row, so a later run reuses it.
        /// </summary>
        public static void GestioneIvaPerCassa(Causalicontabili CausaleCorrente, ObservableCollection<Causalicontabili> ListaCausali, int? StrutturaBilancio, short codiceazienda, byte codiceattivita, Primanota PNCorrente, Sezionaliiva sezionaleiva)
        {
            // Scale for percentages: shares are held as 0–100 values, so amounts are multiplied
            // and divided by this.
            int ut = 100;

            // && binds tighter than ||, so the work runs when a payment causale is set and either
            // the causale has no VAT register, or the register is A or V and the passed section is
            // flagged cash-basis.
            if (!String.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) && (String.IsNullOrEmpty(CausaleCorrente.RegistroIVA) || (CausaleCorrente.RegistroIVA == "A" || CausaleCorrente.RegistroIVA == "V") && sezionaleiva.swIvaPerCassa == true))
            {
                // First throws if no causale in ListaCausali has this code, so the payment causale
                // must be in the list passed in.
                Causalicontabili newCausale = ListaCausali.First(x => x.Codice == CausaleCorrente.CausaleIncassoPagamento);
                Modellicontabili newModello = ArchiviProvider.LeggiModelloCausale((int)newCausale.IdModellicontabili, StrutturaBilancio);
                Sezionaliiva sezionaleiva2 = ArchiviProvider.GetSezionaleIva(newModello.RegistroIVA, (int)newCausale.SezionaleIVA);

                // Only non-general accounts (TipoConto other than "G") with a linked record can
                // carry open items, so other lines are skipped.
                foreach (Primanotaconti cont in PNCorrente.ListaConti)
                {
                    if (cont.TipoConto != "G" && !cont.IdScheda.IsNullOrZero())
                    {
                        // Reads the open items for this ledger line; each item holds due dates,
                        // and each due date holds its collections.
                        ObservableCollection<PartiteAperte.Partite> plist = PartiteAperte.LeggiPartite((int)cont.Id);

                        foreach (PartiteAperte.Partite partita in plist)
                        {
                            foreach(PartiteAperte.Partitescadenze scadenza in partita.ListaScadenze)
                            {
                                foreach(PartiteAperte.Partiteincassi incasso in scadenza.ListaIncassi)
                                {
                                    // Only collections posted by this very ledger line count, and
                                    // only if the open item points to an originating ledger entry
                                    // to read the invoice from.
                                    if (incasso.IdPrimaNotaConti == cont.Id && !partita.IdPrimaNota.IsNullOrZero())
                                    {
                                        //Ho trovato l'incasso di questa mia partita
                                        Primanota pndoc = GetPN((int)partita.IdPrimaNota);
                                        // The withholding certificate of type "C" for the invoice
                                        // supplies the withholding amount used below.
                                        Certificazioni certdoc = GetCertificazione(pndoc.Id, "C");
                                        Causalicontabili causdoc = ListaCausali.First(x => x.Id == pndoc.IdCausaleContabile);
                                        Modellicontabili newModelloDoc = ArchiviProvider.LeggiModelloCausale((int)causdoc.IdModellicontabili, StrutturaBilancio);
                                        Sezionaliiva sezionaleiva2Doc = ArchiviProvider.GetSezionaleIva(newModelloDoc.RegistroIVA, (int)causdoc.SezionaleIVA);

                                        // The invoice's own VAT section decides: invoices not
                                        // under cash-basis VAT produce no entry, even when the
                                        // payment causale qualifies.
                                        if (sezionaleiva2Doc.swIvaPerCassa.GetValueOrDefault())
                                        {
                                            // Amount collected, counting the rounding allowance
                                            // (Abbuono) together with the cash received.
                                            decimal totimpincasso = incasso.Importo + FunzioniNumeriche.ToDecimal(incasso.Abbuono);
                                            // Invoice gross base: taxable amounts of all VAT
                                            // lines, plus tax on every line that is not split
                                            // payment, since split-payment tax is not paid to the
                                            // seller.
                                            decimal totimponibile = (decimal)pndoc.ListaIva.Sum(x => x.Imponibile);
                                            foreach (Primanotaiva iv in pndoc.ListaIva)
                                            {
                                                Codiciiva civ = ArchiviProvider.GetCodiciIva(iv.CodiceIva);

                                                if (civ.DescrizioneStampa != "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                                                    totimponibile += FunzioniNumeriche.ToDecimal(iv.Imposta);
                                            }
                                            // When the collection differs from the net invoice
                                            // total, this withholding is scaled to the share
                                            // collected. Example: taxable 1000 and VAT 220 give
                                            // 1220; with withholding 200 the net is 1020. A
                                            // collection of 510 gives coeff 510 * 100 / 1020 =
                                            // 50.00, so the withholding becomes 200 * 50 / 100 =
                                            // 100.00.
                                            decimal importoritenuta = certdoc.RitenutaAcconto;
                                            if ((totimponibile - importoritenuta) != totimpincasso)
                                            {
                                                // This divides by zero if the document's total
                                                // equals bridator withholding. Both amounts come from the
                                                // posted invoice.
                                                decimal coeff = FunzioniNumeriche.Arrotonda((decimal)(totimpincasso * 100 / (totimponibile - importoritenuta)), 2);
                                                importoritenuta = FunzioniNumeriche.Arrotonda((decimal)(importoritenuta * coeff / 100), 2);
                                            }
                                            // creo la registrazione contabile partendo da quella associata in partita
                                            Primanota primanotaivacassa = new Primanota();
                                            primanotaivacassa.ListaConti = new ObservableCollection<Primanotaconti>();
                                            primanotaivacassa.ListaIva = new ObservableCollection<Primanotaiva>();
                                            primanotaivacassa.IdAzienda = pndoc.IdAzienda;
                                            primanotaivacassa.IdAttivita = pndoc.IdAttivita;
                                            primanotaivacassa.Esercizio = PNCorrente.Esercizio;
                                            primanotaivacassa.DataRegistrazione = PNCorrente.DataRegistrazione;
                                            // Takes the next ledger registration number for the
                                            // company, activity and financial year.
                                            primanotaivacassa.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", codiceazienda, codiceattivita, primanotaivacassa.Esercizio, 0, "", true);
                                            primanotaivacassa.IdCausaleContabile = newCausale.Id;
                                            primanotaivacassa.DescrizioneRegistrazione = PNCorrente.DescrizioneRegistrazione;
                                            primanotaivacassa.DataDocumento = pndoc.DataDocumento;
                                            primanotaivacassa.NumeroDocumento = pndoc.NumeroDocumento;
                                            primanotaivacassa.DataRegistroIva = primanotaivacassa.DataRegistrazione;
                                            // A collection that already has a cash-basis protocol
                                            // keeps it, so the protocol is not consumed twice.
                                            if (incasso.ProtocolloIvaIvaperCassa.IsNullOrZero())
                                            {
                                                string sez = string.Empty;
                                                // The protocol series follows the payment model's
                                                // VAT register. Any register other than A, V or C
                                                // leaves sez empty.
                                                switch (newModello.RegistroIVA)
                                                {
                                                    case "A":
                                                        sez = "PROTA";
                                                        break;
                                                    case "V":
                                                        sez = "PROTV";
                                                        break;
                                                    case "C":
                                                        sez = "PROTC";
                                                        break;
                                                }
                                                // Numbering is taken from the payment causale's VAT
                                                // section, not from the invoice's.
                                                primanotaivacassa.ProtocolloIva = Libreria.Varie.GetNumerazione(sez, codiceazienda, codiceattivita, primanotaivacassa.Esercizio, (int)newCausale.SezionaleIVA, "", true);
                                            }
                                            else
                                                primanotaivacassa.ProtocolloIva = incasso.ProtocolloIvaIvaperCassa;
                                            // Controllo se sezionale gestisce una numerazione unica
                                            if (!newCausale.SezionaleIVACEE.IsNullOrZero() && !sezionaleiva2.swNumerazioneProtocollo.GetValueOrDefault())
                                                primanotaivacassa.ProtocolloCEEIva = Libreria.Varie.GetNumerazione("PROTV", codiceazienda, codiceattivita, primanotaivacassa.Esercizio, (int)newCausale.SezionaleIVACEE, "", true);

                                            primanotaivacassa.DataCompetenza = PNCorrente.DataRegistrazione;
                                            // The new entry's total is the amount collected, not
                                            // the invoice total, and the VAT lines below are
                                            // shares of this figure.
                                            primanotaivacassa.TotaleRegistrazione = totimpincasso;
                                            primanotaivacassa.IdCentrocosto = PNCorrente.IdCentrocosto;
                                            primanotaivacassa.IdAppaltoCommessa = PNCorrente.IdAppaltoCommessa;
                                            primanotaivacassa.IdCantiere = PNCorrente.IdCantiere;
                                            // Links the new entry to the collection entry;
                                            // deletion finds these entries through this Id.
                                            primanotaivacassa.IdPrimaNotaIvaperCassa = PNCorrente.Id;
                                            primanotaivacassa.TipoContropartita = pndoc.TipoContropartita;
                                            primanotaivacassa.Contropartita = pndoc.Contropartita;
                                            // The entry is saved before bridator lines, because the VAT
                                            // and account lines take primanotaivacassa.Id as their
                                            // parent key.
                                            AggiornaPN(primanotaivacassa);

                                            // Percentage still unassigned across the VAT lines; it
                                            // starts at 100 and each line's share is taken from
                                            // it.
                                            decimal percripartizione = 100;
                                            decimal totimportoiva = 0;
                                            decimal? tot = 0;
                                            decimal? baseimponibile = 0;


                                            foreach (Primanotaiva iva in pndoc.ListaIva)
                                            {
                                                // Rebuilds the same gross base as totimponibile
                                                // above, with split-payment tax left out in the same
                                                // way.
                                                baseimponibile = baseimponibile.AggiungiValore(iva.Imponibile);

                                                // apro anagrafica codici iva per controllare se è codice iva speciale split payment
                                                Codiciiva ciiva = ArchiviProvider.GetCodiciIva(iva.CodiceIva);

                                                if (ciiva.DescrizioneStampa != "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                                                    baseimponibile = baseimponibile.AggiungiValore(iva.Imposta);
                                            }

                                            foreach (Primanotaiva iva in pndoc.ListaIva)
                                            {
                                                Primanotaiva ivacassa = new Primanotaiva();
                                                ivacassa.IdPrimaNota = primanotaivacassa.Id;
                                                ivacassa.CodiceIva = iva.CodiceIva;
                                                ivacassa.IndetraibilitaIva = iva.IndetraibilitaIva;
                                                ivacassa.IndetraibilitaCosti = iva.IndetraibilitaCosti;
                                                tot = 0;

                                                tot = tot.AggiungiValore(iva.Imponibile);

                                                // apro anagrafica codici iva per controllare se è codice iva speciale split payment
                                                Codiciiva ciiva = ArchiviProvider.GetCodiciIva(iva.CodiceIva);

                                                if (ciiva.DescrizioneStampa != "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                                                    tot = tot.AggiungiValore(iva.Imposta);

                                                // Share of the invoice total carried by this VAT
                                                // line, in percent: a line of 500 taxable plus 110
                                                // VAT on a total base of 1220 gives 610 * 100 / 1220
                                                // = 50.00. The split-payment line counts only bridator
                                                // taxable amount, matching how baseimponibile was
                                                // built.
                                                decimal percentuale = FunzioniNumeriche.Arrotonda((decimal)((tot * ut) / baseimponibile), 2);
                                                // Rounding each share can push the sum past 100.
                                                // Example: three lines of 33.335% each round to
                                                // 33.34. The remainder goes 66.66, 33.32, then
                                                // -0.02, so the last line is cut to 33.32 and the
                                                // shares total exactly 100.
                                                percripartizione = FunzioniNumeriche.Arrotonda(percripartizione - percentuale, 2);
                                                // Only an overshoot is corrected; if the rounded
                                                // shares fall short of 100, the leftover is not
                                                // given to any line.
                                                if (percripartizione < 0)
                                                    percentuale += percripartizione;
                                                // This line's part of the collected total. Example:
                                                // a share of 50.00 on a total of 510 gives 255.00.
                                                // The figure includes tax, which is split off below.
                                                decimal importoimponibile = FunzioniNumeriche.Arrotonda((decimal)((primanotaivacassa.TotaleRegistrazione * percentuale) / ut), 2);
                                                // When the net gross base equals the collected
                                                // total, the invoice is fully settled and the
                                                // original taxable and tax amounts are copied
                                                // unchanged. This avoids rounding differences from
                                                // recomputation.
                                                if ((baseimponibile - importoritenuta) == primanotaivacassa.TotaleRegistrazione)
                                                {
                                                    ivacassa.Imposta = iva.Imposta;
                                                    ivacassa.Imponibile = iva.Imponibile;
                                                }
                                                else
                                                {
                                                    // For partial settlements the tax comes from
                                                    // CalcoloImposta on the line's gross share, and the
                                                    // taxable amount is whatever remains after
                                                    // subtracting that tax.
                                                    ivacassa.Imposta = Libreria.Varie.CalcoloImposta(importoimponibile, ivacassa.CodiceIva, true);
                                                    ivacassa.Imponibile = importoimponibile - (decimal)ivacassa.Imposta;
                                                }
                                                // Each VAT line is added to the entry and saved at
                                                // once with AggiornoIva, using the Id set when the
                                                // entry was saved.
                                                primanotaivacassa.ListaIva.Add(ivacassa);
                                                AggiornoIva(ivacassa);
                                                // Accumulates the invoice's original tax for every
                                                // line, split payment included, and not the
                                                // recomputed ivacassa.Imposta. This amount is posted
                                                // on the account lines.
                                                totimportoiva = ((decimal?)totimportoiva).AggiungiValore(iva.Imposta).Value;
                                            }

                                            int rigo = 0;

                                            // Account lines are written only when the document has
                                            // VAT, and only when the model defines both an IS row
                                            // 1 and an IV row 1 with a ledger account. Otherwise
                                            // the entry keeps only bridator VAT lines.
                                            if (totimportoiva != 0)
                                            {
                                                // Registrazione conto-conto
                                                Modellicontabiliconti modrigodare = newModello.ListaConti.FirstOrDefault(x => x.TipoRigo == "IS" && x.Rigo == 1);
                                                // Takes the model's first IS row and first IV row as
                                                // the two sides of the VAT transfer. FirstOrDefault
                                                // returns null when either row is missing, and that
                                                // case is handled just below.
                                                Modellicontabiliconti modrigoavere = newModello.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV" && x.Rigo == 1);

                                                if (modrigodare != null && modrigoavere != null)
                                                {
                                                    if (!modrigodare.IdScheda.IsNullOrZero() && !modrigoavere.IdScheda.IsNullOrZero())
                                                    {
                                                        // The two lines get row numbers 1 and 2. Each takes
                                                        // bridator debit or credit side from the Segno of bridator own
                                                        // model row, not from bridator variable name.
                                                        rigo = rigo + 1;
                                                        Primanotaconti concassadare = new Primanotaconti();
                                                        concassadare.IdPrimaNota = primanotaivacassa.Id;
                                                        concassadare.Rigo = rigo;
                                                        concassadare.TipoConto = modrigodare.TipoConto;
                                                        concassadare.IdScheda = (int)modrigodare.IdScheda;
                                                        // Sets the amount on the Dare or Avere side
                                                        // according to the model row's Segno. Any Segno
                                                        // other than "D" posts to Avere.
                                                        if (modrigodare.Segno == "D")
                                                            concassadare.ImportoDare = totimportoiva;
                                                        else
                                                            concassadare.ImportoAvere = totimportoiva;
                                                        concassadare.SegnoCausale = modrigodare.Segno;
                                                        primanotaivacassa.ListaConti.Add(concassadare);
                                                        AggiornoSottoconto(concassadare);
                                                        rigo = rigo + 1;
                                                        Primanotaconti concassaavere = new Primanotaconti();
                                                        concassaavere.IdPrimaNota = primanotaivacassa.Id;
                                                        concassaavere.Rigo = rigo;
                                                        concassaavere.TipoConto = modrigoavere.TipoConto;
                                                        concassaavere.IdScheda = (int)modrigoavere.IdScheda;
                                                        if (modrigoavere.Segno == "D")
                                                            concassaavere.ImportoDare = totimportoiva;
                                                        else
                                                            concassaavere.ImportoAvere = totimportoiva;
                                                        concassaavere.SegnoCausale = modrigoavere.Segno;
                                                        primanotaivacassa.ListaConti.Add(concassaavere);
                                                        AggiornoSottoconto(concassaavere);
                                                    }
                                                }
                                            }

                                            // aggiorno il rigo di incasso con il riferimento alla prima nota iva per cassa
                                            incasso.ProtocolloIvaIvaperCassa = primanotaivacassa.ProtocolloIva;
                                            // Saves the protocol on the collection row. A later
                                            // run for the same collection takes the reuse branch,
                                            // and CancellaIvaPerCassa can release the number.
                                            PartiteAperte.AggiornaIncassoPagamento(incasso);
                                        }
                                    }

                                }
                            }

                        }
                    }
                }
            }
        }

        /// <summary>
        /// Reverses GestioneIvaPerCassa for PNCorrente. It deletes every entry that LeggiPN returns
        /// for PNCorrente.Id, together with each entry's "C" certificate. When swProtocollo is
        /// true, it first hands back the entry's VAT protocol, CEE protocol and registration number
        /// through ScalaNumerazione.
        /// </summary>
        public static void CancellaIvaPerCassa(bool swProtocollo, Causalicontabili CausaleCorrente, ObservableCollection<Causalicontabili> ListaCausali, int? StrutturaBilancio, short codiceazienda, byte codiceattivita, Primanota PNCorrente, Sezionaliiva sezionaleiva)
        {
            // Same qualifying test as in GestioneIvaPerCassa, so deletion only happens for causali
            // that would have generated cash-basis entries.
            if (!String.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) && (String.IsNullOrEmpty(CausaleCorrente.RegistroIVA) || (CausaleCorrente.RegistroIVA == "A" || CausaleCorrente.RegistroIVA == "V") && sezionaleiva.swIvaPerCassa == true))
            {
                Causalicontabili newCausale = ListaCausali.First(x => x.Codice == CausaleCorrente.CausaleIncassoPagamento);
                Modellicontabili newModello = ArchiviProvider.LeggiModelloCausale((int)newCausale.IdModellicontabili, StrutturaBilancio);
                Sezionaliiva sezionaleiva2 = ArchiviProvider.GetSezionaleIva(newModello.RegistroIVA, (int)newCausale.SezionaleIVA);

                // Reads the entries linked to the current entry; the creation step stored this Id
                // in IdPrimaNotaIvaperCassa.
                ObservableCollection<Primanota> pnlist = LeggiPN((int)PNCorrente.Id);

                foreach (Primanota pn in pnlist)
                {
                    // Numbering is rolled back only on request. With swProtocollo false, the
                    // entries are deleted and their numbers stay used.
                    if (swProtocollo)
                    {
                        string sez = string.Empty;
                        // Protocols are rolled back only when the payment model has a VAT
                        // register. Here only A and V map to a series, so register C leaves sez
                        // empty.
                        if(!String.IsNullOrEmpty(newModello.RegistroIVA))
                        {
                            switch (newModello.RegistroIVA)
                            {
                                case "A":
                                    sez = "PROTA";
                                    break;
                                case "V":
                                    sez = "PROTV";
                                    break;
                            }

                            // Each protocol is returned to the series and section it was drawn
                            // from at creation: the payment causale's VAT section, or its CEE
                            // section for the CEE protocol.
                            if (!pn.ProtocolloIva.IsNullOrZero())
                                Libreria.Varie.ScalaNumerazione(sez, codiceazienda, codiceattivita, pn.Esercizio, (int)newCausale.SezionaleIVA, "", (int)pn.ProtocolloIva);
                            if (!pn.ProtocolloCEEIva.IsNullOrZero())
                                Libreria.Varie.ScalaNumerazione("PROTV", codiceazienda, codiceattivita, pn.Esercizio, (int)newCausale.SezionaleIVACEE, "", (int)pn.ProtocolloCEEIva);
                        }

                        // The registration number is released whenever swProtocollo is set,
                        // whether or not the model has a VAT register.
                        Libreria.Varie.ScalaNumerazione("PN", codiceazienda, codiceattivita, pn.Esercizio, 0, "", pn.NumeroRegistrazione);
                    }


                    // A certificate Id of 0 means no certificate exists for the entry, so there is
                    // nothing to delete.
                    Certificazioni certificazione = GetCertificazione(pn.Id, "C");
                    if (certificazione.Id != 0)
                        CancellaCertificazione((int)certificazione.Id);

                    // The entry itself is removed last, after its certificate and numbering have
                    // been handled.
                    CancellaPN((int)pn.Id, false, 0, 0, null);

                }
            }
        }

        /// <summary>
        /// Returns the total tax on the split-payment VAT lines of PNCorrente. It is 0 for causali
        /// outside the sales register, or when no line uses the split-payment code.
        /// </summary>
        public static decimal CalcoloIvaSplit(Primanota PNCorrente, Causalicontabili causale)
        {
            decimal perciva = 0;
            if (causale.RegistroIVA == "V")
            {
                // Lines without a VAT code are skipped before any code record is looked up. ToList
                // takes a snapshot of the filtered lines before the loop runs.
                foreach (Primanotaiva primanotaiva in PNCorrente.ListaIva.Where(x => x.CodiceIva != null).ToList())
                {
                    // apro anagrafica codici iva per controllare se è codice iva speciale split payment
                    Codiciiva ciiva = ArchiviProvider.GetCodiciIva(primanotaiva.CodiceIva);

                    // A split-payment line is recognised by the print description of its VAT code,
                    // the same test used when building the gross bases above.
                    if (ciiva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                        perciva += FunzioniNumeriche.ToDecimal(primanotaiva.Imposta);
                }
            }
            // A null tax on a matching line is counted as zero by ToDecimal.
            return perciva;
        }

    }
}
