/*
 * Lays out the Intrastat records from ElencoIntra on cloned PDF form pages and appends the filled
 * pages to a MergePdf. StampaModello keeps records by the first character of Chiave and by
 * TipoOperazione. It writes a header on the first row of each page, then places each record's
 * fields at columns chosen by ModelloStampa, modello, operazione and whether AnnoStampa is before
 * 2022. A page holds ten records: when an eleventh arrives, StampaTotali writes on the page with
 * the running total, the page is appended and a fresh clone starts. The row counter, the
 * progressive number and the running total are locals shared by every branch of the loop, and a
 * last partial page is flushed after the loop.
 */
using Intrastat.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.ComponentModel;
using System.Linq;




namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Prints every record of one section and one operation kind into the template named
        /// nomemodello and appends the pages to PdfIntra. modello is compared with the first
        /// character of each Chiave. operazione may be "R", "C" or null; any other value selects no
        /// record, so no page is appended. Besides its parameters it reads ElencoIntra,
        /// ListaComuni, AnnoStampa, MeseModello, TrimestreModello, ModelloStampa and
        /// PartitaIvaObbligato, and it appends a progress line to MessaggioCreaFile.
        /// </summary>
        private void StampaModello(MergePdf PdfIntra, string modello, string operazione, string nomemodello)
        {
            // Number of rows already placed on the current page, from 0 to 10. Zero means the next
            // matching record starts a page and gets the header. Ten means the page is full and is
            // flushed before the next record is written.
            int segnaposto = 0;
            // Line position of the current record, recomputed for each record from segnaposto
            // after segnaposto has been incremented. It is the second argument of every row call
            // to AggiuntiTesto below.
            int riga = 0;
            // Progressive number printed at the start of each row. Unlike segnaposto it is never
            // reset, so numbering runs on across pages: the first row of the second page is 11 and
            // the first row of the third page is 21.
            int riga1 = 0;

            // The progress line is appended before any record is examined, so it appears even when
            // no record matches and no page is produced.
            MessaggioCreaFile += "Preparazione modello " + nomemodello + Environment.NewLine;

            // Running total of Operazione for the rows printed so far in this call. It is not
            // reset when a page is flushed, so each call to StampaTotali receives the cumulative
            // total up to that page, not the total of that page alone. Example: with page sums of
            // 100 and 50, the first page receives 100 and the second receives 150.
            decimal totarrivi = 0;
            // pdftemplate needs a value before the loop. The page that actually receives text is
            // cloned again when the first matching record arrives.
            ClonePdf pdftemplate = new ClonePdf(nomemodello, 49);
            // Records are visited in the order of ElencoIntra, which is also the order of the rows
            // and of their progressive numbers on the pages.
            foreach (IntrastatStampa busta in ElencoIntra)
            {
                // Substring(0, 1) runs before any other test, so every record in ElencoIntra needs
                // a non-null, non-empty Chiave, including records of other sections. The
                // comparison is ordinal and case-sensitive, so a modello longer than one character
                // never matches.
                if (busta.Chiave.Substring(0, 1) == modello)
                {
                    // vai records whether the record belongs to the requested operation kind. It
                    // stays false for any operazione other than "R", "C" or null.
                    bool vai = false;
                    // A switch on a string handles case null directly, so a null operazione
                    // reaches that case instead of throwing.
                    switch (operazione)
                    {
                        // Correction rows: any non-null TipoOperazione except "C" is accepted, so
                        // "+" and every other sign land here.
                        case "R":
                            if (busta.TipoOperazione != null)
                                if (busta.TipoOperazione != "C")
                                    vai = true;
                            break;
                        // Only records whose TipoOperazione is exactly "C" are accepted.
                        case "C":
                            if (busta.TipoOperazione != null)
                                if (busta.TipoOperazione == "C")
                                    vai = true;
                            break;
                        // Records without a TipoOperazione form the base rows. Because of this
                        // filter, TipoOperazione is always null inside the null branches of the
                        // layout switch below.
                        case null:
                            if (busta.TipoOperazione == null)
                                vai = true;
                            break;
                    }

                    // A record that passes the filter always uses up a row slot and a progressive
                    // number, even when no layout branch below matches ModelloStampa, modello and
                    // operazione. In that case its row area stays blank on the page.
                    if (vai)
                    {
                        // This test only finds segnaposto at 0 on the very first matching record.
                        // Later pages are created by the flush just below, which resets segnaposto
                        // after this test has already run.
                        if (segnaposto == 0)
                            pdftemplate = new ClonePdf(nomemodello, 49);

                        // Pages are flushed lazily: a full page of ten rows is closed only when an
                        // eleventh matching record arrives. With exactly ten matching records this
                        // block never runs, and the page is flushed after the loop. With 23
                        // records it runs twice, giving pages of 10, 10 and 3 rows.
                        if (segnaposto == 10)
                        {
                            // StampaTotali writes on the page before StreamPdf is read, so the
                            // totals are part of the page that is appended.
                            StampaTotali(modello, operazione, pdftemplate, totarrivi);
                            // Pages reach PdfIntra in the order they are filled.
                            PdfIntra.AggiungiPdf(pdftemplate.StreamPdf());
                            // The fresh clone then receives the header block that follows, because
                            // segnaposto is set back to 0.
                            pdftemplate = new ClonePdf(nomemodello, 49);
                            segnaposto = 0;
                        }
                        // The header is written once per page, on the clone that is about to
                        // receive its first row. Its values come from the declaration period and
                        // the obligated party, not from the record.
                        if (segnaposto == 0)
                        {
                            // Templates before 2022 share one header layout. From 2022 each
                            // template has bridator own coordinates and offsets.
                            if (AnnoStampa < 2022)
                            {
                                // MeseModello equal to 0 means a quarterly declaration, so the
                                // quarter is printed in bridator own box instead of the month.
                                if (MeseModello != 0)
                                    pdftemplate.AggiuntiTesto(29, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), true);
                                else
                                    pdftemplate.AggiuntiTesto(39, 12, TrimestreModello.ToString("0"), -2, 0, true);

                                // AnnoStampa % 100 keeps the last two digits and the "00" format
                                // pads them, so 2021 gives "21" and 2005 gives "05".
                                pdftemplate.AggiuntiTesto(52, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -2, 0, true);
                                pdftemplate.AggiuntiTesto(65, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato));
                            }
                            else
                            {
                                // From 2022 the header coordinates depend on ModelloStampa,
                                // modello and operazione together. Combinations absent from these
                                // switches get no header at all on 2022 templates, and so does any
                                // ModelloStampa other than "A" or "C".
                                switch (ModelloStampa)
                                {
                                    case "A":
                                        switch (modello)
                                        {
                                            // On the A template, section B has headers only for
                                            // "R" and null; records with "C" get none here.
                                            case "B":
                                                switch (operazione)
                                                {
                                                    case "R":
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(33, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 0, 1, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 12, TrimestreModello.ToString("0"), -2, 1, true);

                                                        pdftemplate.AggiuntiTesto(55, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -3, 1, true);
                                                        // In these 2022 header calls the VAT number of the
                                                        // obligated party is the only field passed false as
                                                        // the last argument; month, quarter and year pass
                                                        // true.
                                                        pdftemplate.AggiuntiTesto(66, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 0, 1, false);
                                                        break;
                                                    // A/B/null places the header one line lower (13)
                                                    // than A/B/R (12) and passes 3 as the fifth argument
                                                    // of each call instead of 1.
                                                    case null:
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(35, 13, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 0, 3, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(45, 13, TrimestreModello.ToString("0"), -2, 3, true);

                                                        pdftemplate.AggiuntiTesto(55, 13, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -4, 3, true);
                                                        pdftemplate.AggiuntiTesto(64, 13, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 2, 3, false);
                                                        break;
                                                }
                                                break;
                                            // Section S on the A template likewise has headers
                                            // only for "R" and null.
                                            case "S":
                                                switch (operazione)
                                                {
                                                    case "R":
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(32, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 2, -2, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 12, TrimestreModello.ToString("0"), -2, -2, true);

                                                        pdftemplate.AggiuntiTesto(55, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -2, -2, true);
                                                        pdftemplate.AggiuntiTesto(66, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 2, -2, false);
                                                        break;
                                                    // A/S/null passes 6 as the fifth argument where
                                                    // A/S/R passes -2, and its month box is at column 33
                                                    // instead of 32.
                                                    case null:
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(33, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 4, 6, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 12, TrimestreModello.ToString("0"), 0, 6, true);

                                                        pdftemplate.AggiuntiTesto(55, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -2, 6, true);
                                                        pdftemplate.AggiuntiTesto(66, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), -2, 6, false);
                                                        break;
                                                }
                                                break;
                                        }
                                        break;
                                    // On the C template, section B is the only section with a
                                    // header for "C" records.
                                    case "C":
                                        switch (modello)
                                        {
                                            case "B":
                                                switch (operazione)
                                                {
                                                    case null:
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(42, 3, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 3, 6, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(54, 3, TrimestreModello.ToString("0"), -2, 6, true);
                                                        pdftemplate.AggiuntiTesto(65, 3, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -1, 6, true);
                                                        pdftemplate.AggiuntiTesto(78, 3, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 0, 6, false);
                                                        break;
                                                    case "R":
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(35, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), -1, -4, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(45, 12, TrimestreModello.ToString("0"), -2, -4, true);
                                                        pdftemplate.AggiuntiTesto(55, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -4, -4, true);
                                                        pdftemplate.AggiuntiTesto(64, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 2, -4, false);
                                                        break;
                                                    case "C":
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(33, 13, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 2, -4, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 13, TrimestreModello.ToString("0"), -2, -4, true);
                                                        pdftemplate.AggiuntiTesto(55, 13, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -4, -4, true);
                                                        pdftemplate.AggiuntiTesto(66, 13, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), -2, -4, false);
                                                        break;
                                                }
                                                break;
                                            case "S":
                                                switch (operazione)
                                                {
                                                    case null:
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(32, 13, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), -2, 6, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 13, TrimestreModello.ToString("0"), -2, 6, true);
                                                        pdftemplate.AggiuntiTesto(55, 13, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -2, 6, true);
                                                        pdftemplate.AggiuntiTesto(67, 13, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 0, 6, false);
                                                        break;
                                                    case "R":
                                                        if (MeseModello != 0)
                                                            pdftemplate.AggiuntiTesto(32, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 0, 3, true);
                                                        else
                                                            pdftemplate.AggiuntiTesto(44, 12, TrimestreModello.ToString("0"), -2, 3, true);
                                                        pdftemplate.AggiuntiTesto(53, 12, FunzioniStringhe.StringaAlternata((AnnoStampa % 100).ToString("00")), -2, 3, true);
                                                        pdftemplate.AggiuntiTesto(64, 12, FunzioniStringhe.StringaAlternata(PartitaIvaObbligato), 0, 3, false);
                                                        break;
                                                }
                                                break;
                                        }
                                        break;
                                }
                            }
                        }
                        // segnaposto is incremented before riga is computed, so the first row of a
                        // page uses segnaposto 1, not 0.
                        segnaposto++;
                        riga1++;
                        // Before 2022 every template shares one grid with rows two apart. The
                        // first row of a page sits at 1*2+18 = 20 and the tenth at 10*2+18 = 38.
                        if (AnnoStampa < 2022)
                            riga = segnaposto * 2 + 18;
                        else
                        {
                            // From 2022 each template has bridator own base line. For example, C/B/null
                            // starts at 1*2+9 = 11, while C/S/null starts at 1*2+20 = 22.
                            // Combinations not listed leave riga at bridator previous value.
                            switch (ModelloStampa)
                            {
                                case "A":
                                    switch (modello)
                                    {
                                        case "B":
                                            switch (operazione)
                                            {
                                                case "R":
                                                    riga = segnaposto * 2 + 19;
                                                    break;
                                                case null:
                                                    riga = segnaposto * 2 + 19;
                                                    break;
                                            }
                                            break;
                                        case "S":
                                            switch (operazione)
                                            {
                                                case null:
                                                    // A/S/null is the only A combination whose first row
                                                    // sits at 1*2+17 = 19; the other A combinations
                                                    // start at 21.
                                                    riga = segnaposto * 2 + 17;
                                                    break;
                                                case "R":
                                                    riga = segnaposto * 2 + 19;
                                                    break;
                                            }
                                            break;
                                    }
                                    break;
                                case "C":
                                    switch (modello)
                                    {
                                        case "B":
                                            switch (operazione)
                                            {
                                                case null:
                                                    riga = segnaposto * 2 + 9;
                                                    break;
                                                case "R":
                                                    // C/B/R keeps the pre-2022 base of 18, so its rows
                                                    // land on the same lines in both layouts.
                                                    riga = segnaposto * 2 + 18; ;
                                                    break;
                                                case "C":
                                                    // C/B/C rows start at 1*2+19 = 21 on 2022 templates;
                                                    // before 2022 they use the common first row at 20.
                                                    riga = segnaposto * 2 + 19;
                                                    break;
                                            }
                                            break;
                                        case "S":
                                            switch (operazione)
                                            {
                                                case null:
                                                    riga = segnaposto * 2 + 20; ;
                                                    break;
                                                case "R":
                                                    riga = segnaposto * 2 + 19;
                                                    break;
                                            }
                                            break;
                                    }
                                    break;
                            }
                        }
                        // A second dispatch on the same three keys, this time to place the
                        // record's fields. Each case writes its fields in a fixed sequence. Fields
                        // guarded by IsNullOrZero or IsNullOrEmpty are left blank when absent, and
                        // unguarded text fields are passed to AggiuntiTesto whatever their value.
                        switch (ModelloStampa)
                        {
                            case "A":
                                switch (modello)
                                {
                                    case "B":
                                        switch (operazione)
                                        {
                                            // A/B/null: base rows of section B on the A template.
                                            // The pre-2022 and 2022 layouts differ only in the
                                            // offset of the progressive number (3 against 0) and
                                            // in the NaturaTransazioneB column (45 against 46).
                                            case null:
                                                if (AnnoStampa < 2022)
                                                {
                                                    // riga1 is at least 1 here, so the "####" format
                                                    // always prints digits, and it still prints every
                                                    // digit past four.
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    // Country codes are looked up in ListaComuni by
                                                    // CodiceCatastale and printed as CodiceIntra.
                                                    // First() throws InvalidOperationException when no
                                                    // entry matches, so any non-empty Stato must exist
                                                    // in ListaComuni. Otherwise the exception leaves
                                                    // StampaModello and the current page is not
                                                    // appended. PaeseProvenienza, PaeseOrigine and
                                                    // PaeseDestinazione use the same lookup below.
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    // The "##########" format rounds to a whole number,
                                                    // prints no leading zeros and still prints digits
                                                    // beyond ten. For example, 1234.56 becomes "1235". A
                                                    // zero would format as an empty string, and the
                                                    // IsNullOrZero guard skips the call altogether.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(30, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(41, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    // NaturaTransazione is written without a guard, so
                                                    // it reaches AggiuntiTesto even when empty.
                                                    // NaturaTransazioneB, in the next column, is written
                                                    // only when present.
                                                    pdftemplate.AggiuntiTesto(42, riga, busta.NaturaTransazione);
                                                    if (!String.IsNullOrEmpty(busta.NaturaTransazioneB))
                                                        pdftemplate.AggiuntiTesto(45, riga, busta.NaturaTransazioneB);
                                                    // Only NomenclaturaCombinata is written in Courier
                                                    // 10. RipristinaCarattere is called straight after,
                                                    // before Massa is written, so the switch covers this
                                                    // one field.
                                                    pdftemplate.CambiaCarattere("Courier", 10);
                                                    pdftemplate.AggiuntiTesto(49, riga, busta.NomenclaturaCombinata, -2, 0, false);
                                                    pdftemplate.RipristinaCarattere();
                                                    // Massa uses "#####", which, like the other integer
                                                    // formats here, prints every integer digit: 123456.7
                                                    // becomes "123457".
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Massa))
                                                        pdftemplate.AggiuntiTesto(61, riga, (FunzioniNumeriche.ToDecimal(busta.Massa)).ToString("#####"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.US))
                                                        pdftemplate.AggiuntiTesto(71, riga, (FunzioniNumeriche.ToDecimal(busta.US)).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(79, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(80, riga, busta.CondizioniConsegna);
                                                    // ModoTrasporto is cast to decimal and printed with
                                                    // "##", so a value of 3 prints "3".
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ModoTrasporto))
                                                        pdftemplate.AggiuntiTesto(85, riga, ((decimal)busta.ModoTrasporto).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(89, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                    if (!String.IsNullOrEmpty(busta.PaeseOrigine))
                                                        pdftemplate.AggiuntiTesto(93, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseOrigine).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(97, riga, busta.ProvinciaDestinazione);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 0, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(30, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(41, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(42, riga, busta.NaturaTransazione);
                                                    if (!String.IsNullOrEmpty(busta.NaturaTransazioneB))
                                                        pdftemplate.AggiuntiTesto(46, riga, busta.NaturaTransazioneB);
                                                    pdftemplate.CambiaCarattere("Courier", 10);
                                                    pdftemplate.AggiuntiTesto(49, riga, busta.NomenclaturaCombinata, -2, 0, false);
                                                    pdftemplate.RipristinaCarattere();
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Massa))
                                                        pdftemplate.AggiuntiTesto(61, riga, (FunzioniNumeriche.ToDecimal(busta.Massa)).ToString("#####"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.US))
                                                        pdftemplate.AggiuntiTesto(71, riga, (FunzioniNumeriche.ToDecimal(busta.US)).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(79, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(80, riga, busta.CondizioniConsegna);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ModoTrasporto))
                                                        pdftemplate.AggiuntiTesto(85, riga, ((decimal)busta.ModoTrasporto).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(89, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                    if (!String.IsNullOrEmpty(busta.PaeseOrigine))
                                                        pdftemplate.AggiuntiTesto(93, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseOrigine).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(97, riga, busta.ProvinciaDestinazione);
                                                }
                                                // The filter guarantees a null TipoOperazione in
                                                // A/B/null, so every row passes its Operazione to
                                                // AggiungiValore with no sign check.
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                            // A/B/R: correction rows of section B. They add the
                                            // reference month, quarter and two-digit year plus
                                            // TipoOperazione, and drop the mass, units, delivery
                                            // and transport columns. The 2022 layout differs from
                                            // the earlier one only in the CodiceIva column (32
                                            // against 33).
                                            case "R":
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.MeseRiferimento))
                                                        pdftemplate.AggiuntiTesto(11, riga, ((int)busta.MeseRiferimento).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.TrimestreRiferimento))
                                                        pdftemplate.AggiuntiTesto(17, riga, ((int)busta.TrimestreRiferimento).ToString("#"));
                                                    // The reference year is reduced modulo 100 and
                                                    // formatted with "##", which does not pad: 2021
                                                    // prints "21" and 2005 prints "5".
                                                    pdftemplate.AggiuntiTesto(22, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(27, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(33, riga, busta.CodiceIva);
                                                    // TipoOperazione is printed as stored, so the sign
                                                    // that later decides between adding and subtracting
                                                    // appears on the row.
                                                    pdftemplate.AggiuntiTesto(47, riga, busta.TipoOperazione);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(61, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(72, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(76, riga, busta.NaturaTransazione);
                                                    pdftemplate.AggiuntiTesto(80, riga, busta.NomenclaturaCombinata, 0, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(102, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.MeseRiferimento))
                                                        pdftemplate.AggiuntiTesto(11, riga, ((int)busta.MeseRiferimento).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.TrimestreRiferimento))
                                                        pdftemplate.AggiuntiTesto(17, riga, ((int)busta.TrimestreRiferimento).ToString("#"));
                                                    pdftemplate.AggiuntiTesto(22, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(27, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(32, riga, busta.CodiceIva);
                                                    pdftemplate.AggiuntiTesto(47, riga, busta.TipoOperazione);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(61, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(72, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(76, riga, busta.NaturaTransazione);
                                                    pdftemplate.AggiuntiTesto(80, riga, busta.NomenclaturaCombinata, 0, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(102, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                }
                                                // Only TipoOperazione "+" adds to the total. Any
                                                // other sign on a correction row subtracts bridator
                                                // Operazione. Null cannot occur here, because "R"
                                                // rows always have a TipoOperazione.
                                                if (busta.TipoOperazione == null || busta.TipoOperazione == "+")
                                                    totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                else
                                                    totarrivi = FunzioniNumeriche.SottraiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                        }
                                        break;
                                    // Section S on the A template has cases for base rows (null)
                                    // and correction rows ("R") only.
                                    case "S":
                                        switch (operazione)
                                        {
                                            // A/S/null: base rows of section S, with invoice
                                            // number and date, service code, delivery and payment
                                            // modes and the country of provenance. The 2022 layout
                                            // moves the amounts and the invoice number one or two
                                            // columns right, and places the date with a first
                                            // offset of 2 instead of -5.
                                            case null:
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(35, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(47, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(48, riga, busta.NumeroFattura, 3, 0, false);
                                                    // ToShortDateString uses the current culture, so the
                                                    // printed date pattern depends on the culture
                                                    // settings of the machine that prints.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(69, riga, ((DateTime)busta.DataFattura).ToShortDateString(), -5, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        // Before 2018 the service code is printed as stored.
                                                        // From 2018 it is padded to six digits and bridator last
                                                        // digit is forced to 0.
                                                        if (AnnoStampa < 2018)
                                                            pdftemplate.AggiuntiTesto(70, riga, ((int)busta.CodiceServizio).ToString("######"), -2, 0, false);
                                                        else
                                                        {
                                                            // Example: 12345 is padded to "012345", its first
                                                            // five characters "01234" are kept and "0" is
                                                            // appended, giving "012340"; 123456 gives "123450".
                                                            string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                            pdftemplate.AggiuntiTesto(70, riga, codice, -2, 0, false);
                                                        }
                                                    }
                                                    // ModalitaErogazione and ModalitaIncasso are written
                                                    // unguarded, like NaturaTransazione in section B.
                                                    pdftemplate.AggiuntiTesto(82, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(91, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(97, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(36, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(48, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(50, riga, busta.NumeroFattura, 3, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(69, riga, ((DateTime)busta.DataFattura).ToShortDateString(), 2, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        // In the 2022 layout AnnoStampa is never below 2018,
                                                        // so the padded form is the only one.
                                                        string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                        pdftemplate.AggiuntiTesto(70, riga, codice, -2, 0, false);
                                                    }
                                                    pdftemplate.AggiuntiTesto(82, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(91, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(97, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                }
                                                // Base rows of section S add Operazione
                                                // unconditionally, since TipoOperazione is null here
                                                // by the filter.
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                            // A/S/R: correction rows of section S. They carry
                                            // SezioneDoganale, the two-digit reference year,
                                            // ProtocolloDichiarazione and ProgressivoSezione,
                                            // followed by the same invoice and service fields as
                                            // the base rows. The 2022 layout shifts most columns
                                            // right and changes which fields use a smaller font.
                                            case "R":
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(6, riga, riga1.ToString("####"), 3, 0, true);
                                                    // These identifying numbers are cast to int and
                                                    // printed without padding; a missing or zero value
                                                    // leaves its cell blank.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.SezioneDoganale))
                                                        pdftemplate.AggiuntiTesto(7, riga, ((int)busta.SezioneDoganale).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(15, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProtocolloDichiarazione))
                                                        pdftemplate.AggiuntiTesto(18, riga, ((int)busta.ProtocolloDichiarazione).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProgressivoSezione))
                                                        pdftemplate.AggiuntiTesto(30, riga, ((int)busta.ProgressivoSezione).ToString("#####"), true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(32, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(36, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(52, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(64, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    // Before 2022 both the invoice number and its date
                                                    // are written in Courier 7 between this call and
                                                    // RipristinaCarattere. CodiceServizio below uses the
                                                    // restored font.
                                                    pdftemplate.CambiaCarattere("Courier", 7);
                                                    pdftemplate.AggiuntiTesto(65, riga, busta.NumeroFattura);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(76, riga, ((DateTime)busta.DataFattura).ToShortDateString(), 1, 0, true);
                                                    pdftemplate.RipristinaCarattere();
                                                    // The service code goes to column 70, left of the
                                                    // invoice date at 76, so the calls here do not
                                                    // follow the left-to-right order of the columns.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        if (AnnoStampa < 2018)
                                                            pdftemplate.AggiuntiTesto(70, riga, ((int)busta.CodiceServizio).ToString("######"), 2, 0, false);
                                                        else
                                                        {
                                                            string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                            pdftemplate.AggiuntiTesto(70, riga, codice, 2, 0, false);
                                                        }
                                                    }
                                                    pdftemplate.AggiuntiTesto(85, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(91, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(97, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                }
                                                else
                                                {
                                                    // In the 2022 layout NumeroFattura stays in the
                                                    // current font, only DataFattura uses Courier 10 and
                                                    // only CodiceServizio uses Courier 7.
                                                    pdftemplate.AggiuntiTesto(6, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.SezioneDoganale))
                                                        pdftemplate.AggiuntiTesto(8, riga, ((int)busta.SezioneDoganale).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(15, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProtocolloDichiarazione))
                                                        pdftemplate.AggiuntiTesto(18, riga, ((int)busta.ProtocolloDichiarazione).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProgressivoSezione))
                                                        pdftemplate.AggiuntiTesto(32, riga, ((int)busta.ProgressivoSezione).ToString("#####"), true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(34, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(38, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(55, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.OperazioneValuta))
                                                        pdftemplate.AggiuntiTesto(65, riga, (FunzioniNumeriche.ToDecimal(busta.OperazioneValuta)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(66, riga, busta.NumeroFattura);
                                                    pdftemplate.CambiaCarattere("Courier", 10);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(81, riga, ((DateTime)busta.DataFattura).ToShortDateString(), 3, 0, true);
                                                    pdftemplate.RipristinaCarattere();
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        // The service code has bridator own 7-point font on this
                                                        // 2022 template. The font is restored straight away
                                                        // so the delivery and payment fields keep the
                                                        // default font.
                                                        pdftemplate.CambiaCarattere("Courier", 7);
                                                        string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                        pdftemplate.AggiuntiTesto(82, riga, codice, 2, 0, false);
                                                        pdftemplate.RipristinaCarattere();
                                                    }
                                                    pdftemplate.AggiuntiTesto(88, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(94, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseProvenienza))
                                                        pdftemplate.AggiuntiTesto(99, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseProvenienza).First().CodiceIntra);
                                                }
                                                // Like A/S/null, and unlike A/B/R, this branch adds
                                                // Operazione without looking at TipoOperazione.
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                        }
                                        break;
                                }
                                break;
                            // The C template has its own column map for both sections, and section
                            // B here is the only place where records with TipoOperazione "C" are
                            // printed.
                            case "C":
                                switch (modello)
                                {
                                    case "B":
                                        switch (operazione)
                                        {
                                            // C/B/null: base rows of section B on the C template,
                                            // printing PaeseDestinazione and ProvinciaOrigine. The
                                            // 2022 layout starts further right, adds
                                            // NaturaTransazioneB and PaeseOrigine, and, like the
                                            // earlier one, writes NomenclaturaCombinata without
                                            // the Courier 10 switch used on the A template.
                                            case null:
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(38, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(41, riga, busta.NaturaTransazione);
                                                    pdftemplate.AggiuntiTesto(46, riga, busta.NomenclaturaCombinata, -2, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Massa))
                                                        pdftemplate.AggiuntiTesto(65, riga, (FunzioniNumeriche.ToDecimal(busta.Massa)).ToString("#####"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.US))
                                                        pdftemplate.AggiuntiTesto(76, riga, (FunzioniNumeriche.ToDecimal(busta.US)).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(85, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(86, riga, busta.CondizioniConsegna);
                                                    // Here ModoTrasporto is cast to int rather than
                                                    // decimal; for whole values the printed digits are
                                                    // the same.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ModoTrasporto))
                                                        pdftemplate.AggiuntiTesto(91, riga, ((int)busta.ModoTrasporto).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(95, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                    if (!String.IsNullOrEmpty(busta.ProvinciaOrigine))
                                                        pdftemplate.AggiuntiTesto(100, riga, busta.ProvinciaOrigine);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(9, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(13, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(17, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(47, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(49, riga, busta.NaturaTransazione);
                                                    if (!String.IsNullOrEmpty(busta.NaturaTransazioneB))
                                                        pdftemplate.AggiuntiTesto(52, riga, busta.NaturaTransazioneB);
                                                    pdftemplate.AggiuntiTesto(56, riga, busta.NomenclaturaCombinata, -2, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Massa))
                                                        pdftemplate.AggiuntiTesto(77, riga, (FunzioniNumeriche.ToDecimal(busta.Massa)).ToString("#####"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.US))
                                                        pdftemplate.AggiuntiTesto(89, riga, (FunzioniNumeriche.ToDecimal(busta.US)).ToString("##########"), true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(99, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(101, riga, busta.CondizioniConsegna);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ModoTrasporto))
                                                        pdftemplate.AggiuntiTesto(106, riga, ((int)busta.ModoTrasporto).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(110, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                    if (!String.IsNullOrEmpty(busta.ProvinciaOrigine))
                                                        pdftemplate.AggiuntiTesto(114, riga, busta.ProvinciaOrigine);
                                                    if (!String.IsNullOrEmpty(busta.PaeseOrigine))
                                                        pdftemplate.AggiuntiTesto(118, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseOrigine).First().CodiceIntra);
                                                }
                                                // The filter for operazione null admits only records
                                                // with a null TipoOperazione, so in this case the
                                                // test always picks AggiungiValore.
                                                if (busta.TipoOperazione == null || busta.TipoOperazione == "+")
                                                    totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                else
                                                    totarrivi = FunzioniNumeriche.SottraiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                            // C/B/R: correction rows of section B on the C
                                            // template. Unlike A/B/R, the reference year is
                                            // guarded by IsNullOrZero and there is no
                                            // OperazioneValuta column. The total below also adds
                                            // every row whatever its TipoOperazione.
                                            case "R":
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(6, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.MeseRiferimento))
                                                        pdftemplate.AggiuntiTesto(10, riga, ((int)busta.MeseRiferimento).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.TrimestreRiferimento))
                                                        pdftemplate.AggiuntiTesto(16, riga, ((int)busta.TrimestreRiferimento).ToString("#"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(22, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(30, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(35, riga, busta.CodiceIva);
                                                    pdftemplate.AggiuntiTesto(50, riga, busta.TipoOperazione);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(66, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(71, riga, busta.NaturaTransazione);
                                                    pdftemplate.AggiuntiTesto(77, riga, busta.NomenclaturaCombinata, 0, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(102, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(11, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.MeseRiferimento))
                                                        pdftemplate.AggiuntiTesto(15, riga, ((int)busta.MeseRiferimento).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.TrimestreRiferimento))
                                                        pdftemplate.AggiuntiTesto(21, riga, ((int)busta.TrimestreRiferimento).ToString("#"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(26, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(34, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(39, riga, busta.CodiceIva);
                                                    pdftemplate.AggiuntiTesto(52, riga, busta.TipoOperazione);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(67, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(70, riga, busta.NaturaTransazione);
                                                    // The 2022 layout uses the three-argument overload
                                                    // for NomenclaturaCombinata, where the earlier
                                                    // layout passes zero offsets and false.
                                                    pdftemplate.AggiuntiTesto(75, riga, busta.NomenclaturaCombinata);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ImportoStatistico))
                                                        pdftemplate.AggiuntiTesto(98, riga, (FunzioniNumeriche.ToDecimal(busta.ImportoStatistico)).ToString("##########"), true);
                                                }
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                            // C/B/C: records with TipoOperazione "C" share one
                                            // layout for every year and carry no amounts: state,
                                            // VAT code, transaction nature, destination country
                                            // and CodiceIvaDestinatario. totarrivi is never
                                            // touched in this case, so in a call for these records
                                            // it stays 0 and StampaTotali receives 0.
                                            case "C":
                                                // Rows start at column 36. Their lines come from
                                                // segnaposto*2+18 before 2022 and segnaposto*2+19
                                                // from 2022.
                                                pdftemplate.AggiuntiTesto(36, riga, riga1.ToString("####"), 3, 0, true);
                                                if (!String.IsNullOrEmpty(busta.Stato))
                                                    pdftemplate.AggiuntiTesto(38, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                pdftemplate.AggiuntiTesto(42, riga, busta.CodiceIva);
                                                pdftemplate.AggiuntiTesto(55, riga, busta.NaturaTransazione);
                                                if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                    pdftemplate.AggiuntiTesto(61, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                pdftemplate.AggiuntiTesto(65, riga, busta.CodiceIvaDestinatario);
                                                break;
                                        }
                                        break;
                                    // Section S on the C template prints the destination country
                                    // where the A template prints the country of provenance.
                                    case "S":
                                        switch (operazione)
                                        {
                                            // C/S/null: Operazione goes through
                                            // FunzioniNumeriche.ToDecimal instead of a direct
                                            // cast. The 2022 layout keeps the progressive number
                                            // at column 7 and moves the other fields between one
                                            // and seven columns right.
                                            case null:
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(9, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(13, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(38, riga, (FunzioniNumeriche.ToDecimal(busta.Operazione)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(40, riga, busta.NumeroFattura);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(56, riga, ((DateTime)busta.DataFattura).ToShortDateString(), -1, 0, true);
                                                    // Before 2018 the code is printed unpadded with
                                                    // "######", so 12345 prints "12345", while the
                                                    // padded form below gives "012340".
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        if (AnnoStampa < 2018)
                                                            pdftemplate.AggiuntiTesto(57, riga, ((int)busta.CodiceServizio).ToString("######"), -2, 0, false);
                                                        else
                                                        {
                                                            string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                            pdftemplate.AggiuntiTesto(57, riga, codice, -2, 0, false);
                                                        }
                                                    }
                                                    pdftemplate.AggiuntiTesto(71, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(81, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(89, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(7, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(10, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(14, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(42, riga, (FunzioniNumeriche.ToDecimal(busta.Operazione)).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(45, riga, busta.NumeroFattura);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(60, riga, ((DateTime)busta.DataFattura).ToShortDateString(), -1, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                        pdftemplate.AggiuntiTesto(63, riga, codice, -2, 0, false);
                                                    }
                                                    pdftemplate.AggiuntiTesto(78, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(88, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(96, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                }
                                                // Every C/S/null row adds its Operazione to the
                                                // running total.
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                            // C/S/R: correction rows of section S on the C
                                            // template. They carry the customs section, year,
                                            // protocol and progressive as in A/S/R, with the
                                            // destination country at the end. In both layouts only
                                            // DataFattura is written in Courier 10.
                                            case "R":
                                                if (AnnoStampa < 2022)
                                                {
                                                    pdftemplate.AggiuntiTesto(6, riga, riga1.ToString("####"), 3, 0, true);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.SezioneDoganale))
                                                        pdftemplate.AggiuntiTesto(7, riga, ((int)busta.SezioneDoganale).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(15, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProtocolloDichiarazione))
                                                        pdftemplate.AggiuntiTesto(20, riga, ((int)busta.ProtocolloDichiarazione).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProgressivoSezione))
                                                        pdftemplate.AggiuntiTesto(33, riga, ((int)busta.ProgressivoSezione).ToString("#####"), true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(35, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(39, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(58, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(59, riga, busta.NumeroFattura);
                                                    pdftemplate.CambiaCarattere("Courier", 10);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(73, riga, ((DateTime)busta.DataFattura).ToShortDateString(), 3, 0, true);
                                                    pdftemplate.RipristinaCarattere();
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        if (AnnoStampa < 2018)
                                                            pdftemplate.AggiuntiTesto(74, riga, ((int)busta.CodiceServizio).ToString("######"), 2, 0, false);
                                                        else
                                                        {
                                                            string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                            pdftemplate.AggiuntiTesto(74, riga, codice, 2, 0, false);
                                                        }
                                                    }
                                                    pdftemplate.AggiuntiTesto(84, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(92, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(98, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                }
                                                else
                                                {
                                                    pdftemplate.AggiuntiTesto(8, riga, riga1.ToString("####"), 3, 0, true);
                                                    // On 2022 templates SezioneDoganale uses the
                                                    // overload with offsets, passing -2 and false,
                                                    // unlike the other identifying numbers on the row.
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.SezioneDoganale))
                                                        pdftemplate.AggiuntiTesto(10, riga, ((int)busta.SezioneDoganale).ToString("######"), -2, 0, false);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.AnnoRiferimento))
                                                        pdftemplate.AggiuntiTesto(16, riga, ((int)(busta.AnnoRiferimento % 100)).ToString("##"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProtocolloDichiarazione))
                                                        pdftemplate.AggiuntiTesto(23, riga, ((int)busta.ProtocolloDichiarazione).ToString("######"));
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.ProgressivoSezione))
                                                        pdftemplate.AggiuntiTesto(32, riga, ((int)busta.ProgressivoSezione).ToString("#####"), true);
                                                    if (!String.IsNullOrEmpty(busta.Stato))
                                                        pdftemplate.AggiuntiTesto(34, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.Stato).First().CodiceIntra);
                                                    pdftemplate.AggiuntiTesto(38, riga, busta.CodiceIva);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.Operazione))
                                                        pdftemplate.AggiuntiTesto(55, riga, ((decimal)busta.Operazione).ToString("##########"), true);
                                                    pdftemplate.AggiuntiTesto(57, riga, busta.NumeroFattura);
                                                    pdftemplate.CambiaCarattere("Courier", 10);
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.DataFattura))
                                                        pdftemplate.AggiuntiTesto(72, riga, ((DateTime)busta.DataFattura).ToShortDateString(), 5, 0, true);
                                                    pdftemplate.RipristinaCarattere();
                                                    if (!FunzioniNumeriche.IsNullOrZero(busta.CodiceServizio))
                                                    {
                                                        string codice = ((int)busta.CodiceServizio).ToString("000000").Substring(0, 5) + "0";
                                                        pdftemplate.AggiuntiTesto(74, riga, codice, 2, 0, false);
                                                    }
                                                    pdftemplate.AggiuntiTesto(82, riga, busta.ModalitaErogazione);
                                                    pdftemplate.AggiuntiTesto(89, riga, busta.ModalitaIncasso);
                                                    if (!String.IsNullOrEmpty(busta.PaeseDestinazione))
                                                        pdftemplate.AggiuntiTesto(95, riga, ListaComuni.Where(x => x.CodiceCatastale == busta.PaeseDestinazione).First().CodiceIntra);
                                                }
                                                // Every C/S/R row adds its Operazione, whatever its
                                                // TipoOperazione.
                                                totarrivi = FunzioniNumeriche.AggiungiValore(totarrivi, busta.Operazione).Value;
                                                break;
                                        }
                                        break;
                                }
                                break;
                        }
                    }
                }
            }
            // A page that still holds rows after the loop is completed and appended here. With no
            // matching record segnaposto is still 0, so nothing is appended and PdfIntra is left
            // unchanged by this call.
            if (segnaposto != 0)
            {
                // Because totarrivi is never reset, the last page receives the total of all rows
                // printed in this call.
                StampaTotali(modello, operazione, pdftemplate, totarrivi);
                // The stream is read after StampaTotali has written on the page, so the appended
                // page includes its totals.
                PdfIntra.AggiungiPdf(pdftemplate.StreamPdf());
            }
        }
    }
}
