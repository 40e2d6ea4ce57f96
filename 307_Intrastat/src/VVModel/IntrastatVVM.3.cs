/*
 * Builds an Intrastat summary for one model and period, then fills the matching PDF templates.
 * LetturaDati reads the records month by month through provider and keeps those whose model letter
 * equals ModelloStampa. Records with the same composed key are merged into one IntrastatStampa row
 * in ElencoIntra, and their amounts are summed. PreparaPdf picks template names by model and year,
 * fills the front page through PreparaTestata, which counts and totals the ElencoIntra rows by key
 * prefix, then appends the section forms and merges everything into PdfIntra. LetturaDati must run
 * first, because it sets DatiAnnuali and fills ElencoIntra, and both steps log progress into
 * MessaggioCreaFile.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Intrastat.DataAccess;
using Intrastat.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Works out the month range from the declared period of the selected model, then groups
        /// that range's records into print rows keyed by every field that must match for two
        /// records to count as the same line.
        /// </summary>
        private void LetturaDati()
        {
            // Resets the progress log, so each reading starts from an empty message.
            MessaggioCreaFile = string.Empty;
            MessaggioCreaFile += "Lettura dati" + Environment.NewLine;

            // Selects the fiscal year record for AnnoStampa; its period settings and, later, its
            // declarant data drive the rest of the process.
            DatiAnnuali = AttivitaCorrente.ListaEsercizi
                .FirstOrDefault(x => x.Anno == AnnoStampa);

            // Both bounds start at the chosen month, so a monthly period, or any period code not
            // handled below, reads exactly one month.
            int primomese = MeseStampa;
            int ultimomese = MeseStampa;
            string periodo = string.Empty;

            // Purchases (model "A") and sales each have their own declared period.
            if (ModelloStampa == "A")
                periodo = datiannuali.IntraPeriodoAcquisti;
            else
                periodo = datiannuali.IntraPeriodoVendite;

            // The period code sets the range: "A" reads the whole year, "M" one month, and "T" a
            // quarter that ends at MeseStampa.
            switch (periodo)
            {
                case "A":
                    primomese = 1;
                    ultimomese = 12;
                    break;
                case "M":
                    // primomese e ultimomese sono inizializzati correttamente
                    break;
                // For quarters, PeriodoStampa sets how many months before MeseStampa are included.
                // For example, MeseStampa 6 with "3" reads months 4 to 6, with "2" months 5 to 6,
                // and with "1" month 6 only.
                case "T":
                    switch (PeriodoStampa)
                    {
                        case "1":
                            break;
                        case "2":
                            primomese = ultimomese - 1;
                            break;
                        case "3":
                            primomese = ultimomese - 2;
                            break;
                    }
                    break;
            }

            ObservableCollection<Intrastat.Model.Intrastat> elenco = new ObservableCollection<Intrastat.Model.Intrastat>();
            // A new collection is created on each reading, so rows from an earlier run are not
            // kept.
            ElencoIntra = new ObservableCollection<IntrastatStampa>();

            // One provider call per month; records from all months go into the same rows, so equal
            // keys across months are added together.
            for (int i = primomese; i <= ultimomese; i++)
            {
                // The "T" argument is passed unchanged for every month and model; the model filter
                // happens below, on the first letter of TipoModello.
                elenco = provider.GetIntrastat(AttivitaCorrente.Id, AnnoStampa, i, null, "T");
                MessaggioCreaFile += "Lettura dati mese " + InfoGlobali.DescrizioneMese(i) + " (" + elenco.Count().ToString() + ")" + Environment.NewLine;

                foreach (var intra in elenco)
                {
                    // Only records whose first TipoModello character equals the chosen model are
                    // used. TipoModello must hold at least two characters, because the second one
                    // is read next.
                    if (intra.TipoModello.Substring(0, 1) == ModelloStampa)
                    {
                        // The key starts with the section letter and then TipoOperazione padded to
                        // one character. PreparaTestata depends on this layout: it reads prefixes
                        // such as "B", "B+", "S-" and "BC" from these two positions.
                        string chiave = intra.TipoModello.Substring(1, 1);
                        chiave += FunzioniStringhe.PadRight(intra.TipoOperazione, 1);

                        // Reference year, quarter and month are written as fixed-width digits,
                        // with zeros when null or zero. For example, year 23, quarter 2 and no
                        // month give "23200".
                        if (FunzioniNumeriche.IsNullOrZero(intra.AnnoRiferimento))
                            chiave += "00";
                        else
                            chiave += intra.AnnoRiferimento.Value.ToString("00");

                        if (FunzioniNumeriche.IsNullOrZero(intra.TrimestreRiferimento))
                            chiave += "0";
                        else
                            chiave += intra.TrimestreRiferimento.Value.ToString("0");

                        if (FunzioniNumeriche.IsNullOrZero(intra.MeseRiferimento))
                            chiave += "00";
                        else
                            chiave += intra.MeseRiferimento.Value.ToString("00");

                        // Country and VAT code are padded to fixed widths, so two records are
                        // merged only when every segment matches position by position.
                        chiave += FunzioniStringhe.PadRight(intra.Stato, 2) +
                                  FunzioniStringhe.PadRight(intra.CodiceIva, 12);

                        // Section "B" adds goods fields to the key (transaction nature,
                        // nomenclature, delivery terms, transport mode, countries and provinces);
                        // every other section adds the invoice and service fields below.
                        if (intra.TipoModello.Substring(1, 1) == "B")
                        {
                            chiave += FunzioniStringhe.PadRight(intra.NaturaTransazione, 1) +
                                      FunzioniStringhe.PadRight(intra.NaturaTransazioneB, 1) +
                                      FunzioniStringhe.PadRight(intra.NomenclaturaCombinata, 10) +
                                      FunzioniStringhe.PadRight(intra.CondizioniConsegna, 3);

                            if (FunzioniNumeriche.IsNullOrZero(intra.ModoTrasporto))
                                chiave += "0";
                            else
                                chiave += intra.ModoTrasporto.Value.ToString("0");
                            chiave += FunzioniStringhe.PadRight(intra.PaeseDestinazione, 4) +
                                      FunzioniStringhe.PadRight(intra.ProvinciaOrigine, 2) +
                                      FunzioniStringhe.PadRight(intra.PaeseProvenienza, 4) +
                                      FunzioniStringhe.PadRight(intra.PaeseOrigine, 4) +
                                      FunzioniStringhe.PadRight(intra.ProvinciaDestinazione, 2);
                        }
                        else
                        {
                            // Invoice number, date, service code, delivery and collection modes,
                            // country and customs references are all part of the service key. Only
                            // identical service lines are merged.
                            chiave += FunzioniStringhe.PadRight(intra.NumeroFattura, 15);

                            // A missing date adds ten zeros, while a present date adds
                            // ToShortDateString, whose text depends on the current culture.
                            if (FunzioniNumeriche.IsNullOrZero(intra.DataFattura))
                                chiave += "0000000000";
                            else
                                chiave += intra.DataFattura.Value.ToShortDateString();

                            if (FunzioniNumeriche.IsNullOrZero(intra.CodiceServizio))
                                chiave += "000000";
                            else
                                chiave += intra.CodiceServizio.Value.ToString("000000");

                            chiave += FunzioniStringhe.PadRight(intra.ModalitaErogazione, 1) +
                                      FunzioniStringhe.PadRight(intra.CondizioniConsegna, 3) +
                                      FunzioniStringhe.PadRight(intra.ModalitaIncasso, 1);

                            chiave += FunzioniStringhe.PadRight(intra.PaeseProvenienza, 4);

                            if (FunzioniNumeriche.IsNullOrZero(intra.SezioneDoganale))
                                chiave += "000000";
                            else
                                chiave += intra.SezioneDoganale.Value.ToString("000000");
                            if (FunzioniNumeriche.IsNullOrZero(intra.ProtocolloDichiarazione))
                                chiave += "000000";
                            else
                                chiave += intra.ProtocolloDichiarazione.Value.ToString("000000");
                            if (FunzioniNumeriche.IsNullOrZero(intra.ProgressivoSezione))
                                chiave += "00000";
                            else
                                chiave += intra.ProgressivoSezione.Value.ToString("00000");
                        }

                        // Looks for an existing row with the same key. When none is found, a new
                        // row carrying the key is created and appended to ElencoIntra.
                        IntrastatStampa stampa = elencointra
                            .FirstOrDefault(x => x.Chiave == chiave);

                        if (stampa is null)
                        {
                            stampa = new IntrastatStampa();
                            stampa.Chiave = chiave;
                            ElencoIntra.Add(stampa);
                        }

                        // The record's properties are copied onto the row first; the summed fields
                        // below are then updated on top of that.
                        GestioneDB.CopiaProprieta(intra, stampa);

                        // Each amount is accumulated with AggiungiValore, so the row holds the
                        // total of all records that share its key.
                        stampa.Operazione = FunzioniNumeriche.AggiungiValore(stampa.Operazione, intra.AmmontareOperazione);
                        stampa.OperazioneValuta = FunzioniNumeriche.AggiungiValore(stampa.OperazioneValuta, intra.AmmontareOperazioneValuta);
                        stampa.Massa = FunzioniNumeriche.AggiungiValore(stampa.Massa, intra.MassaNetta);
                        stampa.US = FunzioniNumeriche.AggiungiValore(stampa.US, intra.UnitaSupplementari);
                        stampa.ImportoStatistico = FunzioniNumeriche.AggiungiValore(stampa.ImportoStatistico, intra.ValoreStatistico);
                    }
                }
            }
        }

        /// <summary>
        /// Builds the whole declaration: front page first, then one section form per combination,
        /// then the merge. The calls are made in that order, so PdfIntra receives the pages in it.
        /// </summary>
        private void PreparaPdf()
        {
            ClonePdf frontpdf;
            // Years up to 2021 use the "2010" template set and later years the "2022" set; the
            // suffix is appended to every template name below.
            string anno = "2010";
            if (AnnoStampa > 2021) anno = "2022";

            // Only models "A" and "C" are handled. Another value adds no pages before MergeDocs.
            switch (ModelloStampa)
            {
                // Purchases: front page, then four section forms. Each StampaModello call gets a
                // section letter, a second selector (null or "R") and the template name.
                case "A":
                    frontpdf = new ClonePdf("INTRAA" + anno);
                    PreparaTestata(PdfIntra, frontpdf);
                    PdfIntra.AggiungiPdf(frontpdf.StreamPdf());
                    StampaModello(PdfIntra, "B", null, "INTRAAB" + anno);
                    StampaModello(PdfIntra, "B", "R", "INTRAABR" + anno);
                    StampaModello(PdfIntra, "S", null, "INTRAAS" + anno);
                    StampaModello(PdfIntra, "S", "R", "INTRAASR" + anno);
                    break;
                // Sales use the same four forms as purchases plus a fifth, chosen with section "B"
                // and selector "C".
                case "C":
                    frontpdf = new ClonePdf("INTRAC" + anno);
                    PreparaTestata(PdfIntra, frontpdf);
                    PdfIntra.AggiungiPdf(frontpdf.StreamPdf());
                    StampaModello(PdfIntra, "B", null, "INTRACB" + anno);
                    StampaModello(PdfIntra, "B", "R", "INTRACBR" + anno);
                    StampaModello(PdfIntra, "S", null, "INTRACS" + anno);
                    StampaModello(PdfIntra, "S", "R", "INTRACSR" + anno);
                    StampaModello(PdfIntra, "B", "C", "INTRACBC" + anno);
                    break;
            }

            // Merges every document added to PdfIntra into a single output.
            PdfIntra.MergeDocs();
        }

        /// <summary>
        /// Fills the front page: the period boxes, the declarant and optional delegate, the section
        /// counts and totals, and the print date. Each field is placed at coordinates that depend
        /// on the template year and on the model.
        /// </summary>
        private void PreparaTestata(MergePdf PdfIntra, ClonePdf frontpdf)
        {
            MessaggioCreaFile += "Preparazione frontespizio" + Environment.NewLine;

            // Month and quarter are reset, so only the one that matches the declared period is set
            // below.
            MeseModello = 0;
            TrimestreModello = 0;
            int annoperconto = 0;
            int annoiper = 0;
            string i1 = string.Empty;
            string i2 = string.Empty;
            string i3 = string.Empty;
            string ifir = string.Empty;
            string iesr = string.Empty;
            string Periodo = string.Empty;
            int numbb = 0;
            int numes = 0;
            int numbs = 0;
            int numbc = 0;
            int numss = 0;
            decimal ammbb = 0;
            decimal ammes = 0;
            decimal ammbs = 0;
            decimal ammss = 0;
            // Counts rows by key prefix, using the layout built in LetturaDati. numbb and numbs
            // take rows of section "B" and "S" whose TipoOperazione is null. numes and numbc add
            // the "+" and "-" rows of each section.
            numbb = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "B" && x.TipoOperazione is null).Count();
            numes = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B+").Count() +
                    ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B-").Count();
            numbs = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "S" && x.TipoOperazione is null).Count();
            numbc = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S+").Count() +
                    ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S-").Count();
            // numss counts rows whose key begins with "BC". It is printed only on the 2022 sales
            // template.
            numss = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "BC").Count();

            // Sum over nullable decimals skips nulls and gives 0 for an empty sequence, so .Value
            // always has a value here. ammss totals the "S+" and "S-" rows and is printed beside
            // numbc.
            ammbb = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "B" && x.TipoOperazione is null).Sum(x => x.Operazione).Value;
            ammes = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B+").Sum(x => x.Operazione).Value +
                    ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B-").Sum(x => x.Operazione).Value;
            ammbs = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "S" && x.TipoOperazione is null).Sum(x => x.Operazione).Value;
            ammss = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S+").Sum(x => x.Operazione).Value +
                    ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S-").Sum(x => x.Operazione).Value;

            // Purchases and sales follow the same logic, each with its own declared period.
            if (ModelloStampa == "A")
            {
                // acquisti
                Periodo = DatiAnnuali.IntraPeriodoAcquisti;
                if (DatiAnnuali.IntraPeriodoAcquisti == "M")
                {
                    MeseModello = MeseStampa;
                    annoperconto = AnnoStampa;
                }
                else
                {
                    // The quarter comes from integer division of the month: month 3 gives 1, month
                    // 6 gives 2, month 12 gives 4.
                    TrimestreModello = MeseStampa / 3;
                    annoiper = AnnoStampa;
                    // PeriodoStampa sets which one of the three marks i1, i2, i3 receives "X"; the
                    // other two stay empty.
                    switch (PeriodoStampa)
                    {
                        case "1":
                            i1 = "X";
                            break;
                        case "2":
                            i2 = "X";
                            break;
                        case "3":
                            i3 = "X";
                            break;
                    }
                }
            }
            else
            {
                // vendite
                Periodo = DatiAnnuali.IntraPeriodoVendite;
                if (DatiAnnuali.IntraPeriodoVendite == "M")
                {
                    MeseModello = MeseStampa;
                    annoperconto = AnnoStampa;
                }
                else
                {
                    TrimestreModello = MeseStampa / 3;
                    annoiper = AnnoStampa;
                    switch (PeriodoStampa)
                    {
                        case "1":
                            i1 = "X";
                            break;
                        case "2":
                            i2 = "X";
                            break;
                        case "3":
                            i3 = "X";
                            break;
                    }
                }
            }

            // First-year and cessation flags become "X" marks; when false, an empty string is
            // printed.
            if (DatiAnnuali.IntraPrimoAnno == true) ifir = "X";
            if (DatiAnnuali.IntraCessazioneVariazioneAttivita == true) iesr = "X";

            // A monthly declaration prints month and year. Any other period prints quarter and
            // year. Only the last two digits of the year are used: 2023 % 100 gives "23".
            if (Periodo == "M")
            {
                // Each template version and model has bridator own field positions and offsets, so
                // every field is placed per year and per model.
                if (AnnoStampa < 2022)
                {
                    // Before 2022 a single position pair serves both models; the extra offset
                    // arguments are used only on the 2022 templates.
                    frontpdf.AggiuntiTesto(21, 12, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")));
                    frontpdf.AggiuntiTesto(33, 12, FunzioniStringhe.StringaAlternata((annoperconto % 100).ToString("00")));
                }
                else
                {
                    if (ModelloStampa == "C")
                    {
                        frontpdf.AggiuntiTesto(20, 15, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), -2, 0, false);
                        frontpdf.AggiuntiTesto(32, 15, FunzioniStringhe.StringaAlternata((annoperconto % 100).ToString("00")), -1, 0, false);
                    }
                    else
                    {
                        frontpdf.AggiuntiTesto(20, 13, FunzioniStringhe.StringaAlternata(MeseModello.ToString("00")), 0, -2, false);
                        frontpdf.AggiuntiTesto(31, 13, FunzioniStringhe.StringaAlternata((annoperconto % 100).ToString("00")), 0, -2, false);
                    }
                }
            }
            else
            {
                // Quarterly period on the older template: the quarter is printed as one digit
                // without StringaAlternata, while the 2022 templates use two digits passed through
                // StringaAlternata.
                if (AnnoStampa < 2022)
                {
                    frontpdf.AggiuntiTesto(23, 15, TrimestreModello.ToString("0"), -3, 3, false);
                    frontpdf.AggiuntiTesto(33, 15, FunzioniStringhe.StringaAlternata((annoiper % 100).ToString("00")), 0, 3, false);
                }
                else
                {
                    if (ModelloStampa == "C")
                    {
                        frontpdf.AggiuntiTesto(20, 17, FunzioniStringhe.StringaAlternata(TrimestreModello.ToString("00")), -2, -1, false);
                        frontpdf.AggiuntiTesto(32, 17, FunzioniStringhe.StringaAlternata((annoiper % 100).ToString("00")), -2, -1, false);
                    }
                    else
                    {
                        frontpdf.AggiuntiTesto(20, 15, FunzioniStringhe.StringaAlternata(TrimestreModello.ToString("00")), 0, -4, false);
                        frontpdf.AggiuntiTesto(31, 15, FunzioniStringhe.StringaAlternata((annoiper % 100).ToString("00")), 0, -4, false);
                    }
                }
            }

            // The three period marks are always placed, even when empty, at positions that change
            // with template and model.
            if (AnnoStampa < 2022)
            {
                frontpdf.AggiuntiTesto(17, 17, i1, -3, -3, false);
                frontpdf.AggiuntiTesto(32, 17, i2, 0, -3, false);
                frontpdf.AggiuntiTesto(47, 17, i3, 1, -3, false);
            }
            else
            {
                if (ModelloStampa == "C")
                {
                    frontpdf.AggiuntiTesto(16, 19, i1, -4, -1, false);
                    frontpdf.AggiuntiTesto(30, 19, i2, 0, -1, false);
                    frontpdf.AggiuntiTesto(43, 19, i3, 4, -1, false);
                }
                else
                {
                    frontpdf.AggiuntiTesto(17, 17, i1, -4, -1, false);
                    frontpdf.AggiuntiTesto(30, 17, i2, 2, -3, false);
                    frontpdf.AggiuntiTesto(43, 17, i3, 4, -3, false);
                }
            }


            // The declarant is the party set in IdAnagraficaObbligato when it is neither null nor
            // zero; otherwise it is the current company's own registry record.
            Anagrafica aziendasoggetto = new Anagrafica();
            if (!FunzioniNumeriche.IsNullOrZero(DatiAnnuali.IdAnagraficaObbligato))
                aziendasoggetto = GestioneAnagraficaProvider.GetAnagrafica(DatiAnnuali.IdAnagraficaObbligato.Value);
            else
                aziendasoggetto = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            // The declarant's VAT number is printed through StringaAlternata at a position that
            // depends on the template.
            if (AnnoStampa < 2022)
                frontpdf.AggiuntiTesto(8, 23, FunzioniStringhe.StringaAlternata(aziendasoggetto.PartitaIva), 0, -3, false);
            else
                if (ModelloStampa == "C")
                frontpdf.AggiuntiTesto(8, 24, FunzioniStringhe.StringaAlternata(aziendasoggetto.PartitaIva), 0, -3, false);
            else
                frontpdf.AggiuntiTesto(10, 22, FunzioniStringhe.StringaAlternata(aziendasoggetto.PartitaIva), 0, 0, false);

            // The declarant's VAT number is also stored in PartitaIvaObbligato, apart from the
            // PDF.
            PartitaIvaObbligato = aziendasoggetto.PartitaIva;

            // A natural person is printed as surname and first name in two fields; any other
            // subject is printed with RagionprineVane in a single field.
            if (GestioneAnagrafica.Varie.PersonaFisica(aziendasoggetto.TipoSoggetto))
            {
                if (AnnoStampa < 2022)
                {
                    frontpdf.AggiuntiTesto(8, 27, aziendasoggetto.Cognome);
                    frontpdf.AggiuntiTesto(40, 27, aziendasoggetto.Nome);
                }
                else
                {
                    if (ModelloStampa == "C")
                    {
                        frontpdf.AggiuntiTesto(8, 28, aziendasoggetto.Cognome);
                        frontpdf.AggiuntiTesto(41, 28, aziendasoggetto.Nome);
                    }
                    else
                    {
                        frontpdf.AggiuntiTesto(10, 25, aziendasoggetto.Cognome);
                        frontpdf.AggiuntiTesto(41, 25, aziendasoggetto.Nome);
                    }
                }
            }
            else
            {
                if (AnnoStampa < 2022)
                    frontpdf.AggiuntiTesto(8, 30, aziendasoggetto.RagionprineVane, 0, -3, false);
                else
                    if (ModelloStampa == "C")
                    frontpdf.AggiuntiTesto(8, 31, aziendasoggetto.RagionprineVane, 0, -3, false);
                else
                    frontpdf.AggiuntiTesto(10, 28, aziendasoggetto.RagionprineVane, 0, 0, false);
            }

            // Places the first-year and cessation marks.
            if (AnnoStampa < 2022)
            {
                frontpdf.AggiuntiTesto(9, 33, ifir, 3, -3, false);
                frontpdf.AggiuntiTesto(40, 33, iesr, -2, -3, false);
            }
            else
            {
                if (ModelloStampa == "C")
                {
                    frontpdf.AggiuntiTesto(9, 34, ifir, 5, 3, false);
                    frontpdf.AggiuntiTesto(43, 34, iesr, 0, 3, false);
                }
                else
                {
                    frontpdf.AggiuntiTesto(11, 30, ifir, 0, -3, false);
                    frontpdf.AggiuntiTesto(41, 30, iesr, 0, -3, false);
                }
            }


            // The delegate block is filled only when IdAnagraficaDelegato is set and not zero;
            // otherwise those fields stay blank.
            if (!FunzioniNumeriche.IsNullOrZero(DatiAnnuali.IdAnagraficaDelegato)) 
            {
                Anagrafica delegatosoggetto = GestioneAnagraficaProvider.GetAnagrafica(DatiAnnuali.IdAnagraficaDelegato.Value);

                if (AnnoStampa < 2022)
                    frontpdf.AggiuntiTesto(8, 40, FunzioniStringhe.StringaAlternata(delegatosoggetto.PartitaIva), 0, -2, false);
                else
                    if (ModelloStampa == "C")
                    frontpdf.AggiuntiTesto(8, 39, FunzioniStringhe.StringaAlternata(delegatosoggetto.PartitaIva), 0, -2, false);
                else
                    frontpdf.AggiuntiTesto(10, 36, FunzioniStringhe.StringaAlternata(delegatosoggetto.PartitaIva), 0, 2, false);
                

                // Same person or company split as for the declarant, at the delegate's own
                // positions.
                if (GestioneAnagrafica.Varie.PersonaFisica(delegatosoggetto.TipoSoggetto))
                {
                    if (AnnoStampa < 2022)
                    {
                        frontpdf.AggiuntiTesto(8, 43, delegatosoggetto.Cognome);
                        frontpdf.AggiuntiTesto(40, 43, delegatosoggetto.Nome);
                    }
                    else
                    {
                        if (ModelloStampa == "C")
                        {
                            frontpdf.AggiuntiTesto(8, 42, delegatosoggetto.Cognome, 0, 3, false);
                            frontpdf.AggiuntiTesto(41, 42, delegatosoggetto.Nome, 0, 3, false);
                        }
                        else
                        {
                            frontpdf.AggiuntiTesto(10, 38, delegatosoggetto.Cognome, 0, 3, false);
                            frontpdf.AggiuntiTesto(43, 38, delegatosoggetto.Nome, 0, 3, false);
                        }
                    }
                }
                else
                {
                    if (AnnoStampa < 2022)
                        frontpdf.AggiuntiTesto(8, 43, delegatosoggetto.RagionprineVane);
                    else
                        if (ModelloStampa == "C")
                        frontpdf.AggiuntiTesto(8, 42, delegatosoggetto.RagionprineVane, 0, 3, false);
                    else
                        frontpdf.AggiuntiTesto(10, 38, delegatosoggetto.RagionprineVane, 0, 2, false);
                }
            }

            // Counts and totals are written with "#" custom formats, so a zero prints as an empty
            // field and the decimal amounts are rounded to whole units.
            if (AnnoStampa < 2022)
            {
                frontpdf.AggiuntiTesto(22, 50, numbb.ToString("#######"), true);
                frontpdf.AggiuntiTesto(34, 50, ammbb.ToString("##########"), true);
                frontpdf.AggiuntiTesto(54, 50, numes.ToString("#######"), true);
                frontpdf.AggiuntiTesto(66, 50, ammes.ToString("##########"), true);

                frontpdf.AggiuntiTesto(22, 55, numbs.ToString("#######"), true);
                frontpdf.AggiuntiTesto(34, 55, ammbs.ToString("##########"), true);
                frontpdf.AggiuntiTesto(54, 55, numbc.ToString("#######"), true);
                frontpdf.AggiuntiTesto(66, 55, ammss.ToString("##########"), true);
            }
            else
            {
                // The 2022 sales front page has an extra row for numss, which the purchase
                // template does not have.
                if (ModelloStampa == "C")
                {
                    frontpdf.AggiuntiTesto(22, 49, numbb.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(34, 49, ammbb.ToString("##########"), true);
                    frontpdf.AggiuntiTesto(54, 49, numes.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(66, 49, ammes.ToString("##########"), true);

                    frontpdf.AggiuntiTesto(22, 54, numbs.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(34, 54, ammbs.ToString("##########"), true);
                    frontpdf.AggiuntiTesto(54, 54, numbc.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(66, 54, ammss.ToString("##########"), true);

                    frontpdf.AggiuntiTesto(22, 59, numss.ToString("#######"), true);
                }
                else
                {
                    frontpdf.AggiuntiTesto(22, 44, numbb.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(34, 44, ammbb.ToString("##########"), true);
                    frontpdf.AggiuntiTesto(54, 44, numes.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(66, 44, ammes.ToString("##########"), true);

                    frontpdf.AggiuntiTesto(22, 48, numbs.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(34, 48, ammbs.ToString("##########"), true);
                    frontpdf.AggiuntiTesto(54, 48, numbc.ToString("#######"), true);
                    frontpdf.AggiuntiTesto(66, 48, ammss.ToString("##########"), true);
                }
            }

            // The print date uses ToShortDateString, so its text follows the current culture.
            if (AnnoStampa < 2022)
                frontpdf.AggiuntiTesto(12, 58, DataStampa.ToShortDateString());
            else
                if (ModelloStampa == "C")
                frontpdf.AggiuntiTesto(15, 61, DataStampa.ToShortDateString(), 0, 2, false);
            else
                frontpdf.AggiuntiTesto(15, 50, DataStampa.ToShortDateString(), 0, 2, false);
        }
    }

}
