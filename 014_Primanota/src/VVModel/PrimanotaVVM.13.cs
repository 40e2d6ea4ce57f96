/*
 * Builds the VAT lines of the current journal entry (PNCorrente), stores each one through
 * MovimentiContabili.AggiornoIva, then reloads the entry's VAT list from storage. The source is
 * chosen in this order: a loaded certificate with a non-zero Id, then an imported electronic
 * invoice held in VVMFE, then the VAT rows of the accounting model ModelloCorrente. For invoices,
 * FormatoXml picks the ordinary ("ORD") or simplified ("SEM") layout, and VersioneXml picks which
 * deserialized import object is read. All lines are built in the shared fields IvaCorrente and
 * CodiceIvaCorrente, which are overwritten on each line and keep their last values when the method
 * returns.
 */
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using System;
using System.Linq;
using System.Runtime.CompilerServices;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Takes no arguments and returns nothing. It reads CertificazioneCorrente, VVMFE,
        /// CliforCorrente, ListaCodiciIva and ModelloCorrente, and uses IvaCorrente and
        /// CodiceIvaCorrente as working fields. Every line it creates takes IdPrimaNota from
        /// PNCorrente.Id, so PNCorrente must hold the entry the lines belong to before the call.
        /// Whichever path runs, the method ends by replacing PNCorrente.ListaIva with what
        /// MovimentiContabili.GetPNIva returns for that Id.
        /// </summary>
        private void CreaIva()
        {
            // Fallback value for IndetraibilitaCosti. The certificate lines always get it. Invoice
            // and model lines get it only when the matched code's CostoIndetraibile is null or
            // zero. For example, a code whose CostoIndetraibile is 40 stores 40, while a code with
            // 0 or null stores this value instead.
            int Apb = 100;

            // The certificate path needs both a non-null object and a non-zero Id. A certificate
            // object whose Id is 0 does not qualify, so control falls to the else branch and the
            // invoice or model path runs instead.
            if (CertificazioneCorrente is not null && CertificazioneCorrente.Id != 0)
            {
                // Certificate lines are written only into an entry that has no VAT lines yet. When
                // PNCorrente.ListaIva already holds one or more lines, nothing is added here and
                // the reload at the end only refreshes the list. A repeated call therefore does
                // not add the certificate lines a second time.
                if (PNCorrente.ListaIva.Count() == 0)
                {
                    // The code, taxable amount and tax come straight from the certificate. No
                    // lookup in ListaCodiciIva is made, so CodiceIvaCorrente keeps whatever value
                    // it had before the call.
                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                    IvaCorrente.CodiceIva = CertificazioneCorrente.CodiceIva;
                    IvaCorrente.Imponibile = CertificazioneCorrente.Imponibile;
                    IvaCorrente.Imposta = CertificazioneCorrente.Imposta;
                    // The certificate line never reads a code's CostoIndetraibile and always takes
                    // the fallback value, unlike the invoice and model paths.
                    IvaCorrente.IndetraibilitaCosti = Apb;

                    // The main line is stored before the optional expenses line is built, so it is
                    // written whether or not the expenses test below passes.
                    MovimentiContabili.AggiornoIva(IvaCorrente);

                    // A second line is added only when SpeseAnticipate is non-null and non-zero.
                    // It uses bridator own code and carries a taxable amount only; Imposta stays unset.
                    if (!CertificazioneCorrente.SpeseAnticipate.IsNullOrZero())
                    {
                        // A fresh object is needed here. Reusing the first one would carry bridator
                        // Imposta into the expenses line.
                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                        // The expenses code comes from its own certificate field and can differ
                        // from CodiceIva. When the two codes are equal, the entry ends up with two
                        // VAT lines under the same code.
                        IvaCorrente.CodiceIva = CertificazioneCorrente.CodiceIvaSpeseAnticipate;
                        IvaCorrente.Imponibile = CertificazioneCorrente.SpeseAnticipate;
                        // The expenses line follows the same rule as the main certificate line: it
                        // takes the fallback value and never looks up CostoIndetraibile.
                        IvaCorrente.IndetraibilitaCosti = Apb;

                        // After this call, IvaCorrente refers to the expenses line rather than the
                        // main line. This is the value left in the field when the method returns
                        // on this path.
                        MovimentiContabili.AggiornoIva(IvaCorrente);
                    }
                }
            }
            else
            {
                // Reached when there is no certificate, or the certificate has Id 0. An imported
                // invoice in VVMFE takes priority; the model rows in ModelloCorrente are used only
                // when VVMFE is null.
                if (VVMFE != null)
                {
                    // FormatoXml selects the layout. "ORD" reads the summary rows, and "SEM" reads
                    // the goods lines one by one. Any other value, including null, matches no case
                    // and adds no line, but the reload at the end still runs.
                    switch (VVMFE.FormatoXml)
                    {
                        // Ordinary invoice. Each summary row in DatiRiepilogo of the first invoice
                        // body gives at most one VAT line, with its taxable amount and tax copied
                        // unchanged. A row gives a line only if a VAT code can be matched for it.
                        case "ORD":
                            {
                                // Each schema version deserializes into its own generated class
                                // (ClasseFE12, ClasseFE121, ClasseFE122, ClasseFE123), so the same
                                // matching logic is written out once per type. A version string
                                // not listed here adds no line, and the reload still follows.
                                switch (VVMFE.VersioneXml)
                                {
                                    // Version 1.2 reads its rows from Fe12Import.
                                    case "v1.2":
                                        {
                                            // A null import object means nothing is added for this
                                            // version. Only FatturaElettronicaBody[0] is read, so
                                            // a file with several bodies contributes the summary
                                            // rows of its first body only.
                                            if (VVMFE.Fe12Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFE12.DatiRiepilogoType rigoivafe in VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                                {
                                                    // The current customer's or supplier's CodiceIvaFE
                                                    // decides the strategy. When it is null or empty,
                                                    // each row is matched by its rate alone. When it is
                                                    // set, that default code is tried first and the rate
                                                    // lookup becomes the second choice.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // Rows that carry a Natura produce no VAT line in
                                                        // this branch, because only rows without Natura
                                                        // reach the rate lookup.
                                                        if ((!rigoivafe.NaturaSpecified))
                                                        {
                                                            // Looks up the rate as two-digit text: a rate of 22
                                                            // looks for code "22", a rate of 4 for "04", and a
                                                            // rate of 0 for "00". If ListaCodiciIva holds
                                                            // several codes with the same text, FirstOrDefault
                                                            // takes the first one.
                                                            CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                            // A match builds and stores the line. With no match,
                                                            // control moves to the single-digit retry, which
                                                            // runs only for rates below 10.
                                                            if (CodiceIvaCorrente is not null)
                                                            {
                                                                // A new Primanotaiva is built for each row, so no
                                                                // value from the previous row's line is carried
                                                                // over.
                                                                IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                // The code's own CostoIndetraibile wins when it is
                                                                // set and non-zero. Otherwise the fallback value
                                                                // defined at the top of the method is stored.
                                                                if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                    IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                else
                                                                    IvaCorrente.IndetraibilitaCosti = Apb;
                                                                // The taxable amount and tax are copied from the
                                                                // summary row with no recalculation. The simplified
                                                                // path below works differently and derives the
                                                                // taxable amount.
                                                                IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                // Each row is stored as soon as it is built, inside
                                                                // the loop, rather than in one batch at the end.
                                                                MovimentiContabili.AggiornoIva(IvaCorrente);
                                                            }
                                                            else if (rigoivafe.AliquotaIVA < 10)
                                                            {
                                                                // Retries without the leading zero: a rate of 4 now
                                                                // looks for "4" after "04" failed. For rates of 10
                                                                // and above both formats give the same text (22
                                                                // gives "22" either way), which is why the retry is
                                                                // limited to rates below 10. A row that matches
                                                                // neither text gets no VAT line.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Looks up the default code by exact match on its
                                                        // text. Its Aliquota is then compared with the row's
                                                        // rate to decide whether the default applies.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // The supplier default code is used only when the
                                                        // invoice rate equals bridator Aliquota. For example, a
                                                        // default at 22 meeting a line at 10 falls through
                                                        // to the lookup by rate. This test ignores Natura,
                                                        // so a line with a Natura whose rate equals the
                                                        // default still gets the default code.
                                                        if (rigoivafe.AliquotaIVA == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            // The default code is accepted, so the row is booked
                                                            // under CodiceIvaFE. Its deductibility setting is
                                                            // taken from that code, or from the fallback value
                                                            // when the code's CostoIndetraibile is null or zero.
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // The amounts are copied unchanged from the summary
                                                            // row, the same as in the rate-lookup branch.
                                                            IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                            IvaCorrente.Imposta = rigoivafe.Imposta;
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // The rate differs from the default, so the row goes
                                                            // through the same two-step rate lookup used when no
                                                            // default exists. A row with a Natura whose rate
                                                            // differs from the default is skipped and gets no
                                                            // VAT line.
                                                            if (!rigoivafe.NaturaSpecified)
                                                            {
                                                                // Two-digit lookup, the same as in the no-default
                                                                // branch. For example, a row at 5 looks for "05"
                                                                // here.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    // A fresh line object is built for the row matched
                                                                    // by its rate rather than by the supplier default.
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    // The amounts are copied unchanged from the summary
                                                                    // row.
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafe.AliquotaIVA < 10)
                                                                {
                                                                    // Single-digit retry, so a row at 5 now tries "5".
                                                                    // If this lookup also fails, CodiceIvaCorrente is
                                                                    // left null and no line is written for the row.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                        IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Leaves the inner version switch only. The break at
                                            // the end of the ORD section then leaves the format
                                            // switch.
                                            break;
                                        }
                                    // Version 1.2.1 reads Fe121Import through the ClasseFE121
                                    // summary type. The matching rules are the same as for version
                                    // 1.2.
                                    case "v1.2.1":
                                        {
                                            // A null import object means no lines for this
                                            // version. Again, only the first invoice body is read.
                                            if (VVMFE.Fe121Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFE121.DatiRiepilogoType rigoivafe in VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                                {
                                                    // With no default code on the customer or supplier,
                                                    // the rows are matched by rate alone, and rows with
                                                    // a Natura get no line.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // Only rows without a Natura continue to the rate
                                                        // lookup. A row that states a Natura is passed over.
                                                        if ((!rigoivafe.NaturaSpecified))
                                                        {
                                                            // Two-digit text lookup: a row at 10 looks for "10",
                                                            // and a row at 4 looks for "04".
                                                            CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                            // Found: the line is built and stored. Not found:
                                                            // the single-digit retry applies only when the rate
                                                            // is below 10.
                                                            if (CodiceIvaCorrente is not null)
                                                            {
                                                                IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                // CostoIndetraibile from the matched code, or the
                                                                // fallback value when it is null or zero.
                                                                if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                    IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                else
                                                                    IvaCorrente.IndetraibilitaCosti = Apb;
                                                                // The summary amounts are copied as they are.
                                                                IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                MovimentiContabili.AggiornoIva(IvaCorrente);
                                                            }
                                                            else if (rigoivafe.AliquotaIVA < 10)
                                                            {
                                                                // Retry for rates below 10 without the leading zero,
                                                                // for example "4" instead of "04".
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Exact lookup of the supplier default code in
                                                        // ListaCodiciIva.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // Only the numeric rate decides this test. When the
                                                        // row's rate equals the default code's Aliquota, the
                                                        // row is booked under the default code, whatever
                                                        // text that code has.
                                                        if (rigoivafe.AliquotaIVA == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // The amounts come straight from the summary row.
                                                            IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                            IvaCorrente.Imposta = rigoivafe.Imposta;
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // Fallback when the rates differ. Rows without a
                                                            // Natura go through the two-step rate lookup; rows
                                                            // with a Natura get no line.
                                                            if (!rigoivafe.NaturaSpecified)
                                                            {
                                                                // First try: the rate as two-digit text.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafe.AliquotaIVA < 10)
                                                                {
                                                                    // Second try, for rates below 10 only: the rate as
                                                                    // text without a leading zero.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                        IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes version 1.2.1.
                                            break;
                                        }
                                    // Version 1.2.2 reads Fe122Import through the ClasseFE122
                                    // summary type, with the same rules as the earlier ordinary
                                    // versions.
                                    case "v1.2.2":
                                        {
                                            // A null Fe122Import adds nothing. Otherwise only the
                                            // summary rows of FatturaElettronicaBody[0] are
                                            // walked.
                                            if (VVMFE.Fe122Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFE122.DatiRiepilogoType rigoivafe in VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                                {
                                                    // An empty CodiceIvaFE sends each row to the rate
                                                    // lookup. A non-empty one tries the default code
                                                    // first.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // A row with a Natura stops here and yields no line
                                                        // in the no-default branch.
                                                        if ((!rigoivafe.NaturaSpecified))
                                                        {
                                                            // Two-digit text lookup. For example, a summary row
                                                            // at 22 with no Natura looks for "22" and, if found,
                                                            // is booked under that code.
                                                            CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                            if (CodiceIvaCorrente is not null)
                                                            {
                                                                IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                    IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                else
                                                                    IvaCorrente.IndetraibilitaCosti = Apb;
                                                                IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                MovimentiContabili.AggiornoIva(IvaCorrente);
                                                            }
                                                            else if (rigoivafe.AliquotaIVA < 10)
                                                            {
                                                                // The single-digit form of the rate, for example "5"
                                                                // after "05" failed.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    // Taxable amount and tax are taken unchanged from
                                                                    // the row.
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Exact-text lookup of the default code set on the
                                                        // customer or supplier.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // The row's rate is compared with the default code's
                                                        // Aliquota. Only an equal rate books the row under
                                                        // the default code; Natura plays no part in this
                                                        // test.
                                                        if (rigoivafe.AliquotaIVA == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // Amounts copied unchanged, as in every ordinary
                                                            // branch.
                                                            IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                            IvaCorrente.Imposta = rigoivafe.Imposta;
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // A rate that differs from the default leads to the
                                                            // rate lookup, which skips rows with a Natura.
                                                            if (!rigoivafe.NaturaSpecified)
                                                            {
                                                                // Two-digit lookup for a row whose rate differs from
                                                                // the default.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafe.AliquotaIVA < 10)
                                                                {
                                                                    // Single-digit retry for rates below 10. A row still
                                                                    // unmatched after this gets no VAT line.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                        IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes version 1.2.2.
                                            break;
                                        }
                                    // Version 1.2.3 reads Fe123Import through the ClasseFE123
                                    // summary type, with the same matching rules.
                                    case "v1.2.3":
                                        {
                                            // A null import object adds nothing. Only the first
                                            // body's summary rows are read.
                                            if (VVMFE.Fe123Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFE123.DatiRiepilogoType rigoivafe in VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                                {
                                                    // The default code on the customer or supplier, if
                                                    // any, decides between rate matching only and
                                                    // default-first matching.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // Rows with a Natura are left out of the rate
                                                        // lookup, so they yield no line here.
                                                        if ((!rigoivafe.NaturaSpecified))
                                                        {
                                                            // Looks up the rate as two-digit text, for example
                                                            // "04" for 4 or "22" for 22.
                                                            CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                            if (CodiceIvaCorrente is not null)
                                                            {
                                                                IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                    IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                else
                                                                    IvaCorrente.IndetraibilitaCosti = Apb;
                                                                IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                MovimentiContabili.AggiornoIva(IvaCorrente);
                                                            }
                                                            else if (rigoivafe.AliquotaIVA < 10)
                                                            {
                                                                // The single-digit text of the rate, for example
                                                                // "4".
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Looks up the default code in ListaCodiciIva by its
                                                        // exact text.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // If the row's rate equals the default code's
                                                        // Aliquota, the row uses the default code; otherwise
                                                        // it falls back to the rate lookup.
                                                        if (rigoivafe.AliquotaIVA == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // Both amounts are copied from the summary row
                                                            // without change.
                                                            IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                            IvaCorrente.Imposta = rigoivafe.Imposta;
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // Rate mismatch: rows without a Natura try the rate
                                                            // lookup, while rows with a Natura are dropped.
                                                            if (!rigoivafe.NaturaSpecified)
                                                            {
                                                                // Two-digit rate lookup in the fallback branch.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                    IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafe.AliquotaIVA < 10)
                                                                {
                                                                    // Single-digit rate lookup, for rates below 10 only.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafe.AliquotaIVA.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafe.ImponibileImporto;
                                                                        IvaCorrente.Imposta = rigoivafe.Imposta;
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes version 1.2.3.
                                            break;
                                        }
                                }
                                // Leaves the format switch after the ordinary invoice has been
                                // processed.
                                break;
                            }
                        // A simplified invoice has no summary block. Each goods or services line
                        // carries bridator own amount and VAT data, so each line gives at most one VAT
                        // line. Several invoice lines at the same rate give several VAT lines with
                        // the same code.
                        case "SEM":
                            {
                                // VersioneXml chooses between the three simplified schemas
                                // (ClasseFES10, ClasseFES101, ClasseFES102). Any other version
                                // string adds no line.
                                switch (VVMFE.VersioneXml)
                                {
                                    // Simplified version 1.0 reads Fes10Import.
                                    case "v1.0":
                                        {
                                            // A null import object adds nothing. Otherwise the
                                            // loop walks DatiBeniServizi of the first body
                                            // directly, one entry per goods or services line.
                                            if (VVMFE.Fes10Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFES10.DatiBeniServiziType rigoivafes in VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi)
                                                {
                                                    // With no default code, each line is matched by its
                                                    // own DatiIVA rate.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // Lines with a Natura yield no VAT line in this
                                                        // branch.
                                                        if ((!rigoivafes.NaturaSpecified))
                                                        {
                                                            // The rate is optional in this schema. A line whose
                                                            // AliquotaSpecified is false gets no VAT line here.
                                                            if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                            {
                                                                // Two-digit text of the line's rate, for example
                                                                // "10" for 10 or "04" for 4.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    // The taxable amount starts as the line's Importo.
                                                                    // The next steps either clear it or reduce it.
                                                                    IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                    // The tax is copied only when the file states it.
                                                                    // Otherwise Imposta keeps whatever value a new
                                                                    // Primanotaiva starts with.
                                                                    if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                        IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                    // The comparison uses DatiIVA.Imposta even when
                                                                    // ImpostaSpecified is false. For example, an Importo
                                                                    // of 0 with an Imposta of 0 gives a line with a null
                                                                    // taxable amount.
                                                                    if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                        IvaCorrente.Imponibile = null;
                                                                    else
                                                                    {
                                                                        // Otherwise a non-zero amount is reduced by what
                                                                        // Varie.CalcoloImposta returns for that amount and
                                                                        // code, with true as the third argument. For
                                                                        // example, if it returns 22 for an Importo of 122,
                                                                        // the line stores 100. The IsNullOrZero guard skips
                                                                        // a zero or null amount before the decimal cast.
                                                                        if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                            IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                    }
                                                                    // The line is stored with the derived taxable
                                                                    // amount.
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                {
                                                                    // Single-digit lookup, for example "4". The amount
                                                                    // steps that follow are the same as after the
                                                                    // two-digit match.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        // The same Importo-equals-tax test: an equal amount
                                                                        // leaves the taxable amount null.
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            // Non-zero amounts are reduced by the CalcoloImposta
                                                                            // result for the code matched by the single-digit
                                                                            // text.
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Default-code path for simplified lines: the code
                                                        // is looked up by exact text.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // Compares DatiIVA.Aliquota with the default's
                                                        // Aliquota without checking AliquotaSpecified, so
                                                        // the field's current value is used either way.
                                                        // Lines with a Natura can pass this test too.
                                                        if (rigoivafes.DatiIVA.Aliquota == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // Starts from Importo, then clears it or reduces it
                                                            // in the steps below, the same as in the no-default
                                                            // branch.
                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                            // An amount equal to the stated tax leaves no
                                                            // taxable amount on the line.
                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                IvaCorrente.Imponibile = null;
                                                            else
                                                            {
                                                                // Subtracts the CalcoloImposta result computed for
                                                                // the default code.
                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                            }
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // When the rate differs from the default, lines
                                                            // without a Natura fall back to the rate lookup;
                                                            // lines with a Natura get nothing.
                                                            if (!rigoivafes.NaturaSpecified)
                                                            {
                                                                // The fallback also needs a stated rate. Without
                                                                // one, no line is built.
                                                                if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                                {
                                                                    // Two-digit lookup in the fallback branch.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                    else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                    {
                                                                        // Single-digit retry, for rates below 10.
                                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                        if (CodiceIvaCorrente is not null)
                                                                        {
                                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                            else
                                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                                IvaCorrente.Imponibile = null;
                                                                            else
                                                                            {
                                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                            }
                                                                            // Stored once the taxable amount has been derived.
                                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes simplified version 1.0.
                                            break;
                                        }
                                    // Simplified version 1.0.1 reads Fes101Import with
                                    // ClasseFES101 types. Its rules are the same as for version
                                    // 1.0.
                                    case "v1.0.1":
                                        {
                                            // A null import object adds nothing. Only the first
                                            // body's goods lines are walked.
                                            if (VVMFE.Fes101Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFES101.DatiBeniServiziType rigoivafes in VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi)
                                                {
                                                    // An empty default code leads to the rate-only
                                                    // lookup.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // Lines with a Natura are passed over when there is
                                                        // no default code.
                                                        if ((!rigoivafes.NaturaSpecified))
                                                        {
                                                            // A rate must be stated for the rate lookup to run.
                                                            if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                            {
                                                                // Two-digit text of the rate.
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    // Starts the taxable amount from Importo.
                                                                    IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                    // The tax is taken only when ImpostaSpecified is
                                                                    // true.
                                                                    if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                        IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                    // A line whose Importo equals bridator tax stores no
                                                                    // taxable amount.
                                                                    if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                        IvaCorrente.Imponibile = null;
                                                                    else
                                                                    {
                                                                        // Example: a CalcoloImposta result of 10 on an
                                                                        // Importo of 110 leaves 100 as the taxable amount.
                                                                        if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                            IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                    }
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                {
                                                                    // Looks for the code without a leading zero, for
                                                                    // example "5".
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        // An Importo equal to the tax clears the taxable
                                                                        // amount.
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Looks up the customer or supplier default code by
                                                        // its exact text.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // The default applies only when the rates are
                                                        // numerically equal; AliquotaSpecified is not
                                                        // checked here.
                                                        if (rigoivafes.DatiIVA.Aliquota == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // Taxable amount derived from Importo, as in the
                                                            // other simplified branches.
                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                            // An Importo equal to the tax gives a null taxable
                                                            // amount.
                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                IvaCorrente.Imponibile = null;
                                                            else
                                                            {
                                                                // Non-zero amounts are reduced by the CalcoloImposta
                                                                // result for the default code.
                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                            }
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // Fallback to the rate lookup for lines without a
                                                            // Natura whose rate differs from the default.
                                                            if (!rigoivafes.NaturaSpecified)
                                                            {
                                                                // Requires a stated rate before the lookup runs.
                                                                if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                                {
                                                                    // Two-digit lookup.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            // Reduction by CalcoloImposta using the code found
                                                                            // by rate.
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                    else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                    {
                                                                        // Single-digit lookup for rates below 10.
                                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                        if (CodiceIvaCorrente is not null)
                                                                        {
                                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                            else
                                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                                IvaCorrente.Imponibile = null;
                                                                            else
                                                                            {
                                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                            }
                                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes simplified version 1.0.1.
                                            break;
                                        }
                                    // Simplified version 1.0.2 reads Fes102Import with
                                    // ClasseFES102 types, using the same rules.
                                    case "v1.0.2":
                                        {
                                            // A null import object adds nothing. Otherwise the
                                            // first body's goods lines are read.
                                            if (VVMFE.Fes102Import is not null)
                                                foreach (FatturazioneElettronica.ClasseFES102.DatiBeniServiziType rigoivafes in VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi)
                                                {
                                                    // Without a default code, each line is matched by
                                                    // its DatiIVA rate.
                                                    if ((string.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)))
                                                    {
                                                        // A line with a Natura gets no VAT line in this
                                                        // branch.
                                                        if ((!rigoivafes.NaturaSpecified))
                                                        {
                                                            // An unstated rate also yields no line here.
                                                            if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                            {
                                                                // Two-digit lookup, for example "22".
                                                                CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                if (CodiceIvaCorrente is not null)
                                                                {
                                                                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                    IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                    IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                    if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                        IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                    else
                                                                        IvaCorrente.IndetraibilitaCosti = Apb;
                                                                    // Starts from Importo.
                                                                    IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                    // The tax is copied only when it is stated in the
                                                                    // file.
                                                                    if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                        IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                    // A line whose Importo equals bridator tax stores no
                                                                    // taxable amount.
                                                                    if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                        IvaCorrente.Imponibile = null;
                                                                    else
                                                                    {
                                                                        // Non-zero amounts are reduced by what
                                                                        // CalcoloImposta returns for the matched code.
                                                                        if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                            IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                    }
                                                                    MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                }
                                                                else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                {
                                                                    // Looks for the rate without a leading zero.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // Exact lookup of the default code.
                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == CliforCorrente.CodiceIvaFE).FirstOrDefault();
                                                        // An equal numeric rate books the line under the
                                                        // default code, even if the line carries a Natura.
                                                        if (rigoivafes.DatiIVA.Aliquota == CodiceIvaCorrente.Aliquota)
                                                        {
                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                            else
                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                            // The taxable amount is derived from Importo in the
                                                            // steps below.
                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                IvaCorrente.Imponibile = null;
                                                            else
                                                            {
                                                                // Subtracts the CalcoloImposta result for the
                                                                // default code.
                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                            }
                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                        }
                                                        else
                                                        {
                                                            // A rate mismatch with no Natura leads to the rate
                                                            // lookup. A line with a Natura gets nothing.
                                                            if (!rigoivafes.NaturaSpecified)
                                                            {
                                                                // A stated rate is required for the fallback lookup.
                                                                if (rigoivafes.DatiIVA.AliquotaSpecified)
                                                                {
                                                                    // Two-digit lookup in the fallback branch.
                                                                    CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("00")).FirstOrDefault();
                                                                    if (CodiceIvaCorrente is not null)
                                                                    {
                                                                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                        IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                        else
                                                                            IvaCorrente.IndetraibilitaCosti = Apb;
                                                                        IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                        if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                            IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                        if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                            IvaCorrente.Imponibile = null;
                                                                        else
                                                                        {
                                                                            // Reduction using the code found by rate.
                                                                            if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                        }
                                                                        MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                    }
                                                                    else if (rigoivafes.DatiIVA.Aliquota < 10)
                                                                    {
                                                                        // Single-digit retry for rates below 10. A line
                                                                        // unmatched after this gets no VAT line.
                                                                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == rigoivafes.DatiIVA.Aliquota.ToString("0")).FirstOrDefault();
                                                                        if (CodiceIvaCorrente is not null)
                                                                        {
                                                                            IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                                                                            IvaCorrente.IdPrimaNota = PNCorrente.Id;
                                                                            IvaCorrente.CodiceIva = CodiceIvaCorrente.Codice;
                                                                            if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                                                                                IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                                                                            else
                                                                                IvaCorrente.IndetraibilitaCosti = Apb;
                                                                            IvaCorrente.Imponibile = rigoivafes.Importo;
                                                                            if (rigoivafes.DatiIVA.ImpostaSpecified)
                                                                                IvaCorrente.Imposta = rigoivafes.DatiIVA.Imposta;
                                                                            if (IvaCorrente.Imponibile == rigoivafes.DatiIVA.Imposta)
                                                                                IvaCorrente.Imponibile = null;
                                                                            else
                                                                            {
                                                                                if (!IvaCorrente.Imponibile.IsNullOrZero())
                                                                                    IvaCorrente.Imponibile -= Varie.CalcoloImposta((decimal)IvaCorrente.Imponibile, CodiceIvaCorrente.Codice, true);
                                                                            }
                                                                            MovimentiContabili.AggiornoIva(IvaCorrente);
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            // Closes simplified version 1.0.2.
                                            break;
                                        }
                                }
                                // Leaves the format switch after the simplified invoice has been
                                // processed.
                                break;
                            }
                    }
                }
                else
                {
                    // Model path: one VAT line per row of ModelloCorrente.ListaIva. Each line
                    // carries only the code and the deductibility setting. Imponibile and Imposta
                    // are not set here, so these lines hold no amounts.
                    foreach (LibreriaContabilita.Model.Modellicontabiliiva rigoiva in ModelloCorrente.ListaIva)
                    {
                        // A new object for each model row, linked to the current entry through
                        // PNCorrente.Id.
                        IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                        IvaCorrente.IdPrimaNota = PNCorrente.Id;
                        IvaCorrente.CodiceIva = rigoiva.CodiceIva;
                        // The lambda reads IvaCorrente when First runs, right after its CodiceIva
                        // was set, so it matches the current row's code. First throws
                        // InvalidOperationException when no code in ListaCodiciIva matches, so
                        // each code used by the model must exist in that list. When several codes
                        // match, the first one wins.
                        CodiceIvaCorrente = ListaCodiciIva.Where(dati => dati.Codice == IvaCorrente.CodiceIva).First();
                        // Same rule as the invoice paths: the code's CostoIndetraibile when it is
                        // non-zero, otherwise the fallback value.
                        if (!CodiceIvaCorrente.CostoIndetraibile.IsNullOrZero())
                            IvaCorrente.IndetraibilitaCosti = CodiceIvaCorrente.CostoIndetraibile;
                        else
                            IvaCorrente.IndetraibilitaCosti = Apb;

                        // Each model row is stored inside the loop as soon as it is built.
                        MovimentiContabili.AggiornoIva(IvaCorrente);
                    }
                }
            }

            // Reloads the list from storage on every path, including those that added nothing, so
            // PNCorrente.ListaIva reflects what AggiornoIva wrote. On a later call, the empty-list
            // test on the certificate path sees these reloaded lines.
            PNCorrente.ListaIva = MovimentiContabili.GetPNIva(PNCorrente.Id);
        }
    }
}
