/*
 * Computes withholding-certificate data and document totals for warehouse documents, and writes an
 * edited document back to the database. CalcoloRitenutaAcconto picks the withholding profile of
 * either the company or the customer, reuses or deletes the certificate linked to the document's
 * accounting entry, and fills its amounts from the article rows. CalcoloTotaliDocumento runs
 * CalcoloTotaleImporto first and then derives the taxable, tax and grand totals from the VAT rows.
 * CalcoloColli sums packages, weights and volume from the article rows. AggiornaMovimento copies a
 * document onto its stored record and saves it.
 */
using System;
using System.Linq;
using Libreria;
using LibreriaContabilita;
using LibreriaMagazzino.Model;
using LibreriaContabilita.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using LibreriaMagazzino.DataAccess;
using Controlli;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {

        /// <summary>
        /// Builds the withholding certificate for a document and returns it without saving it. Only
        /// tiporichiesta "C" does any work. The result is a fresh certificate, the one stored for
        /// the document's accounting entry, or, when the document opts out, the stored certificate
        /// that has just been deleted.
        /// </summary>
        public static Certificazioni CalcoloRitenutaAcconto(Movimentimagazzino DocumentoMagazzino, string tiporichiesta, string tipodocumento)
        {

            // Divisor for the percentage-of-a-percentage used in the agent contribution: the rate
            // is applied only to BaseImponibileEnasarco percent of the amount.
            var KDivideenasarco = 100;
            // Default result. It stays empty with Id 0 when no profile qualifies or when
            // tiporichiesta is not "C".
            Certificazioni contabilita = new Certificazioni();
            if (tiporichiesta == "C")
            {
                Anagraficadati770 EasyAnagraficaRiferimento = null;
                //Verifico se c'è il soggetto ritenuta 
                using (LibreriaDBContext dbContext = new LibreriaDBContext())
                {
                    var azi = dbContext.aziende.FirstOrDefault(x => x.Id == DocumentoMagazzino.IdAzienda);
                    var EasyAnagrafica = dbContext.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == azi.IdAnagrafica);
                    // A withholding profile qualifies when it has a nonzero withholding or
                    // pension-fund rate, or a nonzero agent-contribution rate. This same test is
                    // repeated for the customer profile and again at the final check.
                    if (EasyAnagrafica != null && (!(FunzioniNumeriche.IsNullOrZero(EasyAnagrafica.RitenutaAcconto) && FunzioniNumeriche.IsNullOrZero(EasyAnagrafica.ContributoCassaPrevidenza)) || !FunzioniNumeriche.IsNullOrZero(EasyAnagrafica.Enasarco)))
                    {
                        // The company profile is the reference only for CP and NP documents. For
                        // other types, a qualifying company profile leaves the reference null, and
                        // no certificate is built.
                        if (tipodocumento == "CP" || tipodocumento == "NP")
                        {
                            EasyAnagraficaRiferimento = new Anagraficadati770();
                            GestioneDB.CopiaProprieta(EasyAnagrafica, EasyAnagraficaRiferimento);
                            var cliforDocumento = dbContext.clifor.Where(dati => dati.Id == DocumentoMagazzino.IdClifor).FirstOrDefault();
                            // On CP and NP documents, a customer flagged for withholding on sales
                            // invoices replaces the company profile, but only if the customer's
                            // own profile also qualifies.
                            if (cliforDocumento.swFattureVenditaRA == true)
                            {
                                var EasyAnagraficaClifor = dbContext.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == cliforDocumento.IdAnagrafica);
                                if (EasyAnagraficaClifor != null && (!(FunzioniNumeriche.IsNullOrZero(EasyAnagraficaClifor.RitenutaAcconto) && FunzioniNumeriche.IsNullOrZero(EasyAnagraficaClifor.ContributoCassaPrevidenza)) || !FunzioniNumeriche.IsNullOrZero(EasyAnagraficaClifor.Enasarco)))
                                {
                                    EasyAnagraficaRiferimento = new Anagraficadati770();
                                    GestioneDB.CopiaProprieta(EasyAnagraficaClifor, EasyAnagraficaRiferimento);
                                }
                            }
                        }
                    }
                    else
                    {
                        // When the company profile does not qualify, the customer profile is used
                        // for any document type, as long as the customer is flagged and the
                        // profile qualifies.
                        var clifor = dbContext.clifor.Where(dati => dati.Id == DocumentoMagazzino.IdClifor).FirstOrDefault();
                        if (clifor.swFattureVenditaRA == true)
                        {
                            var EasyAnagrafica1 = dbContext.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == clifor.IdAnagrafica);
                            if (EasyAnagrafica1 != null && (!(FunzioniNumeriche.IsNullOrZero(EasyAnagrafica1.RitenutaAcconto) && FunzioniNumeriche.IsNullOrZero(EasyAnagrafica1.ContributoCassaPrevidenza)) || !FunzioniNumeriche.IsNullOrZero(EasyAnagrafica1.Enasarco)))
                            {
                                EasyAnagraficaRiferimento = new Anagraficadati770();
                                GestioneDB.CopiaProprieta(EasyAnagrafica1, EasyAnagraficaRiferimento);
                            }
                        }
                    }
                }

                //Sono nel caso di un documento che non calcola l'intera certificazione                 
                if (DocumentoMagazzino.swNoCalcoloCertificazione == true)
                {
                    // Clearing the reference makes the check below fail. The caller then gets back
                    // the certificate that was fetched and deleted, or an empty one when there is
                    // no accounting entry.
                    EasyAnagraficaRiferimento = null;
                    //Mi faccio restituire la certificazione e la cancello
                    if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzino.IdPrimaNota))
                    {
                        // Called once the database context above is disposed, so the lookup and
                        // the deletion go through MovimentiContabili, not this context.
                        contabilita = MovimentiContabili.GetCertificazione((int)DocumentoMagazzino.IdPrimaNota, "C");
                        MovimentiContabili.CancellaCertificazione(contabilita.Id);
                    }
                }

                // Rechecks the qualification rule on the chosen copy. This is the point where the
                // opt-out reset above takes effect.
                if (EasyAnagraficaRiferimento != null && (!(FunzioniNumeriche.IsNullOrZero((decimal?)EasyAnagraficaRiferimento.RitenutaAcconto) && FunzioniNumeriche.IsNullOrZero((decimal?)EasyAnagraficaRiferimento.ContributoCassaPrevidenza)) || !FunzioniNumeriche.IsNullOrZero(EasyAnagraficaRiferimento.Enasarco)))
                {
                    // When the document is linked to an accounting entry, its stored certificate
                    // is updated in place. Otherwise the empty certificate from the start is
                    // filled.
                    if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzino.IdPrimaNota))
                        contabilita = MovimentiContabili.GetCertificazione((int)DocumentoMagazzino.IdPrimaNota, "C");
                    // Id 0 means there is no stored certificate yet. Only a new one gets bridator
                    // company, fiscal year from the document date, and subject type; an existing
                    // one keeps them.
                    if (contabilita.Id == 0)
                    {
                        contabilita.IdAzienda = DocumentoMagazzino.IdAzienda;
                        contabilita.Esercizio = DocumentoMagazzino.DataDocumento.Year;
                        contabilita.TipoSoggetto = "C";
                    }

                    contabilita.IdClifor = (int)DocumentoMagazzino.IdClifor;
                    contabilita.DataDocumento = DocumentoMagazzino.DataDocumento;
                    contabilita.NumeroDocumento = DocumentoMagazzino.NumeroDocumento;
                    contabilita.Tributo = EasyAnagraficaRiferimento.CodiceTributo;
                    contabilita.Causale = EasyAnagraficaRiferimento.CausalePagamento;
                    contabilita.BaseImponibile = EasyAnagraficaRiferimento.BaseImponibile;
                    contabilita.PercentualeRitenutaAcconto = EasyAnagraficaRiferimento.RitenutaAcconto;
                    contabilita.PercentualeContributoCassa = EasyAnagraficaRiferimento.ContributoCassaPrevidenza;
                    contabilita.PercentualeContributoCassa02 = EasyAnagraficaRiferimento.ContributoCassaPrevidenza02;
                    contabilita.CodiceIva = EasyAnagraficaRiferimento.IdCodiciIva;
                    // A VAT exemption set on the document overrides the profile's VAT code.
                    if (!string.IsNullOrEmpty(DocumentoMagazzino.EsenzioneIva))
                        contabilita.CodiceIva = DocumentoMagazzino.EsenzioneIva;
                    contabilita.CodiceIvaSpeseAnticipate = EasyAnagraficaRiferimento.CodiciIvaSpeseAnticipate;
                    contabilita.BaseImponibileEnasarco = EasyAnagraficaRiferimento.BaseImponibileEnasarco;
                    contabilita.PercentualeEnasarco = EasyAnagraficaRiferimento.Enasarco;
                    contabilita.TipoCassaPrevidenza = EasyAnagraficaRiferimento.TipoCassaPrevidenza;
                    contabilita.TipoCassaPrevidenza02 = EasyAnagraficaRiferimento.TipoCassaPrevidenza02;
                    contabilita.CodiceIvaSpeseAnticipate = EasyAnagraficaRiferimento.CodiciIvaSpeseAnticipate;
                    // For documents dated after the year in this condition, the tribute code is
                    // swapped for the other code shown. All other codes pass through unchanged.
                    if (DocumentoMagazzino.DataDocumento.Year > 2016)
                        if (contabilita.Tributo == "1038")
                            contabilita.Tributo = "1040";
                    // The accumulators are reset before the row loop so that totals from a
                    // previously stored certificate are not added to again. For NP documents,
                    // Enasarco keeps its stored value, which later becomes the default in the
                    // input prompt.
                    contabilita.Onorario = null;
                    contabilita.NonSoggettoRitenuta = null;
                    contabilita.SpeseAnticipate = null;
                    if (tipodocumento != "NP")
                        contabilita.Enasarco = 0;
                    contabilita.BaseImponibileCassa = 0;
                    contabilita.ContributoENPAMMensile = DocumentoMagazzino.ContributoENPAMMensile;
                    contabilita.ContributoENPAMConguaglio = DocumentoMagazzino.ContributoENPAMConguaglio;
                    foreach (var rigoMovimento in DocumentoMagazzino.ListaMovimentiArticoli)
                    {
                        // Rows of type A or R reduce every total they feed. For example, a row of
                        // 100 plus an A row of 30 under the same fee VAT code gives Onorario 70.
                        var segno = 1;
                        if (rigoMovimento.TipoRigo == "A" || rigoMovimento.TipoRigo == "R")
                            segno = -1;
                        // Rows whose VAT code cannot be found are skipped completely: they count
                        // toward no total, including the pension-fund base.
                        var EasyCodiceIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(rigoMovimento.CodiceIva);
                        if (EasyCodiceIva != null)
                        {
                            // A row goes to exactly one bucket: advanced expenses when bridator VAT
                            // code matches, otherwise fees or not-subject-to-withholding depending
                            // on swCalcoloRitenuta. The pension-fund base is tallied separately
                            // and can overlap with any of them.
                            if (EasyCodiceIva.Codice == contabilita.CodiceIvaSpeseAnticipate)
                            {
                                contabilita.SpeseAnticipate = FunzioniNumeriche.AggiungiValore(contabilita.SpeseAnticipate, rigoMovimento.TotaleImponibile * segno);
                            }
                            else
                            {
                                if (EasyCodiceIva.swCalcoloRitenuta == true)
                                {
                                    contabilita.Onorario = FunzioniNumeriche.AggiungiValore(contabilita.Onorario, rigoMovimento.TotaleImponibile * segno);
                                }
                                else
                                {
                                    contabilita.NonSoggettoRitenuta = FunzioniNumeriche.AggiungiValore(contabilita.NonSoggettoRitenuta, rigoMovimento.TotaleImponibile * segno);
                                }

                            }
                            if (EasyCodiceIva.swContributoCassa == true)
                            {
                                contabilita.BaseImponibileCassa = FunzioniNumeriche.AggiungiValore(contabilita.BaseImponibileCassa, rigoMovimento.TotaleImponibile * segno);
                            }
                        }
                    }
                    // Agent contribution is computed only when both the rate and bridator base
                    // percentage are nonzero. Otherwise any previously computed value is left as
                    // it is.
                    if (!FunzioniNumeriche.IsNullOrZero(contabilita.PercentualeEnasarco) && !FunzioniNumeriche.IsNullOrZero(contabilita.BaseImponibileEnasarco))
                    {
                        if (tipodocumento != "NP")
                        {
                            // Effective rate = rate × base share / 100. For example, 8.5 × 50 /
                            // 100 = 4.25, so a gross amount of 1000 gives 1000 × 4.25 / 100 =
                            // 42.50 after rounding to 2 decimals.
                            var KAliquotaEnasarco = contabilita.PercentualeEnasarco * contabilita.BaseImponibileEnasarco / KDivideenasarco;
                            contabilita.Enasarco = FunzioniNumeriche.Arrotonda(contabilita.CorrispettivoLordo * (decimal)KAliquotaEnasarco / 100, 2);
                            // Fallback for when the gross-based amount comes out as zero: the
                            // effective rate is applied to the not-subject-to-withholding total.
                            // For example, 200 × 4.25 / 100 = 8.50.
                            if (FunzioniNumeriche.IsNullOrZero(contabilita.Enasarco) && !FunzioniNumeriche.IsNullOrZero(contabilita.NonSoggettoRitenuta) && !FunzioniNumeriche.IsNullOrZero(KAliquotaEnasarco))
                            {
                                contabilita.Enasarco = FunzioniNumeriche.Arrotonda((decimal)(contabilita.NonSoggettoRitenuta * KAliquotaEnasarco / KDivideenasarco), 2);
                            }
                            // With an annual ceiling set, the year used for it defaults to the
                            // document year. That default is written back onto the document as
                            // well as onto the certificate.
                            if (!FunzioniNumeriche.IsNullOrZero(EasyAnagraficaRiferimento.MassimaleEnasarco))
                            {
                                if (FunzioniNumeriche.IsNullOrZero(DocumentoMagazzino.EsercizioEnasarco))
                                    DocumentoMagazzino.EsercizioEnasarco = DocumentoMagazzino.DataDocumento.Year;

                                contabilita.EsercizioEnasarco = DocumentoMagazzino.EsercizioEnasarco;
                                // Passes the current certificate Id along with company, year and
                                // customer to get the already-recorded total that counts toward
                                // the ceiling.
                                var KValoreInserito = MovimentiContabili.TotaleEneasarco(DocumentoMagazzino.IdAzienda, (int)DocumentoMagazzino.EsercizioEnasarco, contabilita.Id, DocumentoMagazzino.IdClifor);
                                if (tipodocumento == "NP")
                                    KValoreInserito = 0;
                                var KValoreFinale = KValoreInserito + FunzioniNumeriche.ToDecimal(contabilita.Enasarco);
                                // The amount is cut so that the yearly total stays at the ceiling.
                                // For example, with 900 already recorded, 150 computed and a
                                // ceiling of 1000, Enasarco becomes 100. If more than the ceiling
                                // is already recorded, the result is negative.
                                if (KValoreFinale > EasyAnagraficaRiferimento.MassimaleEnasarco)
                                {
                                    contabilita.Enasarco = EasyAnagraficaRiferimento.MassimaleEnasarco - KValoreInserito;
                                }
                            }
                        }
                        if (tipodocumento == "NP")
                            contabilita.Enasarco = VarieMagazzino.InputDecimali("Importo enasarco ", FunzioniNumeriche.ToDecimal(contabilita.Enasarco), 2, 4);
                        contabilita.swNoCalcoloEnasarco= DocumentoMagazzino.swCalcoloEnasarco;
                        // When the document's flag is set, the amount is cleared after everything
                        // above, including any value the user entered.
                        if (DocumentoMagazzino.swCalcoloEnasarco == true)
                        {
                            contabilita.Enasarco = null;
                        }
                    }
                }
            }
            // Nothing is persisted here. The caller receives the certificate either filled in
            // place or fetched and deleted.
            return contabilita;
        }

        /// <summary>
        /// CalcoloTotaleImporto has to run before the totals are read, because it fills the amount
        /// and discount totals that the VAT totals do not cover.
        /// </summary>
        public static void CalcoloTotaliDocumento(Model.Movimentimagazzino movimento)
        {
            CalcoloTotaleImporto(movimento);
            // The totals come only from the VAT rows, not from the article rows, so the VAT rows
            // must be current before this is called.
            movimento.TotaleImponibile = movimento.ListaMovimentiIva.Select(s => s.Imponibile).Sum();
            movimento.TotaleImposta = movimento.ListaMovimentiIva.Select(s => s.Imposta).Sum();
            movimento.TotaleDocumento = movimento.TotaleImponibile + movimento.TotaleImposta;
        }

        public static void CalcoloTotaleImporto(Model.Movimentimagazzino movimento)
        {

            // Rows of type O, V and A are left out of the sum, and A rows are then subtracted. For
            // example, rows of 100 (normal), 20 (A) and 50 (O) give 100 − 20 = 80.
            movimento.TotaleImporto = movimento.ListaMovimentiConti.Where(x => x.TipoRigoConti != "O" && x.TipoRigoConti != "V" && x.TipoRigoConti != "A")
                                        .Select(s => s.Importo).Sum();
            movimento.TotaleImporto -= movimento.ListaMovimentiConti.Where(x => x.TipoRigoConti == "A")
                                        .Select(s => s.Importo).Sum();
            // The discount total covers every row, whatever its type, including the O, V and A
            // rows that are left out of the amount.
            movimento.TotaleSconto = movimento.ListaMovimentiConti.Select(s => s.Sconto).Sum();

        }

        /// <summary>
        /// With swricalcolo set, the computed totals overwrite the document. Otherwise they only
        /// fill fields that are empty or zero.
        /// </summary>
        public static void CalcoloColli(Movimentimagazzino ItemCorrente,bool swricalcolo)
        {
            Int32 NumeroColli = 0;
            decimal TotalePeso = 0;
            decimal TotalePesoNetto = 0;
            decimal TotaleVolume = 0;
            foreach(var rigodoc in ItemCorrente.ListaMovimentiArticoli)
            {
                // Only rows with an article and a type outside this excluded set count toward
                // weight, volume and packages. E rows are handled separately below.
                if (!FunzioniNumeriche.IsNullOrZero(rigodoc.IdArticolo) && rigodoc.TipoRigo != "V" && rigodoc.TipoRigo != "S" && rigodoc.TipoRigo != "I" && rigodoc.TipoRigo != "T" && rigodoc.TipoRigo != "A"
                    && rigodoc.TipoRigo != "C" && rigodoc.TipoRigo != "E")
                {
                    var EasyArticolo = ArchiviProvider.GetArticolo(rigodoc.IdArticolo ?? 0);
                    // Each row's weight is rounded to 2 decimals before it is added, so the total
                    // is a sum of rounded values.
                    if (!FunzioniNumeriche.IsNullOrZero(EasyArticolo.PesoLordo))
                        TotalePeso +=FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(rigodoc.Quantita) * (decimal)EasyArticolo.PesoLordo,2);
                    if (!FunzioniNumeriche.IsNullOrZero(EasyArticolo.PesoNetto))
                        TotalePesoNetto += FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(rigodoc.Quantita) * (decimal)EasyArticolo.PesoNetto, 2);
                    if (!FunzioniNumeriche.IsNullOrZero(EasyArticolo.Volume))
                        TotaleVolume += FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(rigodoc.Quantita) *(decimal)EasyArticolo.Volume,2);
                    // Packages = quantity × package coefficient × composition / load coefficient,
                    // with any zero or null factor skipped. For example, 10 × 0.5 × 1 / 4 = 1.25.
                    decimal NumeroColliarticolo = FunzioniNumeriche.ToDecimal(rigodoc.Quantita);
                    if (!FunzioniNumeriche.IsNullOrZero(EasyArticolo.CoefficienteColli))
                        NumeroColliarticolo *= (decimal)EasyArticolo.CoefficienteColli;
                    if (!FunzioniNumeriche.IsNullOrZero(EasyArticolo.ComposizioneColli))
                        NumeroColliarticolo *= EasyArticolo.ComposizioneColli;
                    if (!FunzioniNumeriche.IsNullOrZero(rigodoc.CoefficienteCaricoScarico))
                        NumeroColliarticolo /=(decimal)rigodoc.CoefficienteCaricoScarico;
                    // A package count typed on the row overrides the computed one.
                    if (!FunzioniNumeriche.IsNullOrZero(rigodoc.NumeroColli))
                        NumeroColliarticolo = (decimal)rigodoc.NumeroColli;
                    // The value is rounded to 2 decimals and then cast to int, which drops the
                    // fraction: 1.25 counts as 1 package, and 0.6 counts as 0.
                    NumeroColli += (int)FunzioniNumeriche.Arrotonda(NumeroColliarticolo,2);
                }
                // E rows add their quantity directly as packages, with no article lookup,
                // truncated to a whole number in the same way.
                if (rigodoc.TipoRigo == "E")
                {
                    var quantrigo = FunzioniNumeriche.ToDecimal(rigodoc.Quantita);
                    NumeroColli +=(int)FunzioniNumeriche.Arrotonda(quantrigo,2);
                }
            }
            if (swricalcolo)
            {
                ItemCorrente.NumeroColli = NumeroColli;
                ItemCorrente.Peso = TotalePeso;
                ItemCorrente.PesoNetto = TotalePesoNetto;
                ItemCorrente.Volume = TotaleVolume;
            }
            else
            {
                // Without a recalculation, a field that already holds a value is kept, and a zero
                // total never overwrites anything.
                if (NumeroColli != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.NumeroColli))
                    ItemCorrente.NumeroColli = NumeroColli;
                if (TotalePeso != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.Peso))
                    ItemCorrente.Peso = TotalePeso;
                if (TotalePesoNetto != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.PesoNetto))
                    ItemCorrente.PesoNetto = TotalePesoNetto;
                if (TotaleVolume != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.Volume))
                    ItemCorrente.Volume = TotaleVolume;
            }
        }

        /// <summary>
        /// Uses its own database context, loads the stored record by Id, copies every property of
        /// the passed document onto it, and saves. If no record has that Id, nothing happens.
        /// </summary>
        public static void AggiornaMovimento(LibreriaMagazzino.Model.Movimentimagazzino itemdarec)
        {
            using(LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var itemcontesto = dbContext.movimentimagazzino.Where(dati => dati.Id == itemdarec.Id).FirstOrDefault();
                if (itemcontesto != null)
                {
                    GestioneDB.CopiaProprieta(itemdarec, itemcontesto);
                    GestioneDB.Salvadati(dbContext);
                }
            }

        }
    }
}
