/*
 * Builds the rows of ULA reports from employment relationships read through an Entity Framework
 * context, plus the activity and cost-centre lists used to filter them. GetDatiMensili gives, for
 * one month, one row per relationship that passes the filters, weighted by part-time ratio and by
 * days present in the month. GetDatiLivello takes a whole year and sums, per qualification and
 * level pair, the fraction of the year each variant covers. CaricaAttivita and CaricaCentriCosto
 * feed the activity and cost-centre arguments of those two methods. Each method opens and disposes
 * its own context, and no state is shared between calls.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;

using Microsoft.EntityFrameworkCore;

using System.Windows;
using System.Windows.Controls;

using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using LibreriaPaghe;

namespace CalcoloULA.DataAccess
{
    public class CalcoloULAProvider
    {

        /// <summary>
        /// Returns one row per relationship overlapping the month, sorted by Progressivo.
        /// swEscludiTD drops fixed-term rows, swIncludiApprendisti keeps apprentices, and
        /// swEscludiSOST drops substitution contracts; null AttivitaCorrente or CentroCostoCorrente
        /// means no filter on that field.
        /// </summary>
        internal ObservableCollection<CalcoloULA.Model.CalcoloULA> GetDatiMensili(Aziende AziendaCorrente, Attivita AttivitaCorrente, Tabelle CentroCostoCorrente,
                                                                           int MeseStampa, int AnnoStampa, bool swEscludiTD, bool swIncludiApprendisti, bool swEscludiSOST)
        {

            // MeseStampa must be 1 to 12 and AnnoStampa a valid year, or the DateTime constructor
            // throws ArgumentOutOfRangeException.
            DateTime iniziomese = new DateTime(AnnoStampa, MeseStampa, 1);
            // Last day of the month, e.g. February 2024 gives 29 February, so later checks can use
            // inclusive bounds.
            DateTime finemese = iniziomese.AddMonths(1).AddDays(-1);
            
            ObservableCollection<CalcoloULA.Model.CalcoloULA> rule = new ObservableCollection<CalcoloULA.Model.CalcoloULA>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Keeps relationships hired by month end and not dismissed before month start, and
                // drops those with a CodiceFiscaleDecuius. The variant navigations are loaded
                // eagerly because the loop reads activity, contract and qualification from them.
                var query = db.rapportilavoro
                                        .Include(o => o.anagrafica)
                                        .Include(o => o.rapportilavorovarianti)
                                        .Include("rapportilavorovarianti.aziendeattivita")
                                        .Include("rapportilavorovarianti.contratti")
                                        .Include("rapportilavorovarianti.qualifiche")
                                        .Where(x => x.IdAzienda == AziendaCorrente.Id
                                                      && x.DataAssunzione <= finemese
                                                      && (x.DataLicenziamento == null || x.DataLicenziamento >= iniziomese)
                                                      && x.CodiceFiscaleDecuius == null);

                // The query is enumerated while the context is still open, so entities are read
                // inside the using block.
                foreach (rapportilavoro r in query)
                {

                    bool swLav = true;

                    // Picks the variant in force at month end: sorted by Decorrenza, then the last
                    // one not after finemese. Bridator DataFine is not checked here, unlike the
                    // activity branch below.
                    var variante = r.rapportilavorovarianti.OrderBy(o => o.Decorrenza).Where(x => x.Decorrenza <= finemese).LastOrDefault();
                    if (AttivitaCorrente != null)
                    {
                        // With an activity filter, this pick replaces the month-end one. It keeps
                        // only variants of that activity whose span overlaps the month, so a
                        // relationship with no such variant gets null and is dropped.
                        variante = r.rapportilavorovarianti.OrderBy(o => o.Decorrenza).Where(x => x.IdAziendeAttivita == AttivitaCorrente.Id
                                                                                                  && x.Decorrenza <= finemese
                                                                                                  && (x.DataFine == null || x.DataFine >= iniziomese)).LastOrDefault();
                    }
                    if (CentroCostoCorrente != null)
                    {
                        // A cost-centre filter overrides both earlier picks and takes the first
                        // variant with that cost centre, with no date or activity condition.
                        variante = r.rapportilavorovarianti.Where(z => z.IdCentroCosto == CentroCostoCorrente.Id).FirstOrDefault();
                    }
                    // A relationship with no selected variant produces no row.
                    if (variante == null) swLav = false;


                    bool swTempoDet = false;
                    bool swCTPSostituzione = false;

                    if (swLav)
                    {
                        // TIPO CONTRATTO
                        if (!FunzioniNumeriche.IsNullOrZero(r.DataTerminePrevista)) swTempoDet = true;
                        // Each of these Unilav types, or a planned end date, marks the contract as
                        // fixed-term; A.02.01 also marks it as a substitution.
                        if (variante.TipologiaUnilav == "A.02.00") swTempoDet = true;
                        if (variante.TipologiaUnilav == "B.02.00") swTempoDet = true;
                        if (variante.TipologiaUnilav == "A.02.01") swTempoDet = true;
                        if (variante.TipologiaUnilav == "A.02.01") swCTPSostituzione = true;
                        // TIPO TIPO ATTIVITA   
                        if (variante.aziendeattivita.TipoPaghe is "P" or "D" || variante.aziendeattivita.TipoPaghe == "T") swLav = false;
                        // APPRENDISTI
                        if (Varie.swApprendista(variante.qualifiche.QualificaAssicurativa) && !swIncludiApprendisti) swLav = false;
                        // PUBBLICA AMMINISTRAZIONE
                        if (!string.IsNullOrEmpty(variante.qualifiche.TipoContribuzione))
                        {
                            // A contribution type starting with A to F clears swLav. Code "82"
                            // starts with 8, so it is not excluded and only sets the substitution
                            // flag below.
                            switch (variante.qualifiche.TipoContribuzione.Substring(0, 1).ToUpper())
                            {
                                case "A":
                                case "B":
                                case "C":
                                case "D":
                                case "E":
                                case "F":
                                    swLav = false;
                                    break;
                            }
                            if (variante.qualifiche.TipoContribuzione == "82") swCTPSostituzione = true;
                        }

                        // Non-short-circuit & on two bools gives the same result as &&; both sides
                        // are already computed.
                        if (swEscludiTD & swTempoDet) swLav = false;
                        if (swEscludiSOST & swCTPSostituzione) swLav = false;
                    }

                    if (swLav)
                    {
                        // Only rows that passed every filter reach here, and every such row is
                        // added, even when its value later becomes zero.
                        var ula = new CalcoloULA.Model.CalcoloULA();
                        ula.Progressivo = r.ProgressivoAssunzione;
                        ula.NomeDipendente = r.anagrafica.RagionprineVane;
                        // DataNascita.Value throws InvalidOperationException if the birth date is
                        // null.
                        ula.DataNascita = r.anagrafica.DataNascita.Value;
                        ula.DataAssunzione = r.DataAssunzione;
                        ula.DataLicenziamento = r.DataLicenziamento;
                        if (swTempoDet) ula.TipoRapporto = "TEMPO DETERMINATO";
                        else ula.TipoRapporto = "TEMPO INDETERMINATO";
                        if (r.anagrafica.Sesso == "F") ula.swDonna = true;

                        // ETA ALLA DATA DI ASSUNZIONE
                        DateTime dataNascita = r.anagrafica.DataNascita.Value;
                        // Age in whole years at hiring: subtract years, then subtract one more if
                        // the birthday had not come yet. Born 15 Jun 1995 and hired 10 Jun 2024:
                        // 29, the same month with day 15 > 10 makes it 28, so swMinore29Anni is
                        // set.
                        int eta = r.DataAssunzione.Year - dataNascita.Year;
                        if (dataNascita.Month > r.DataAssunzione.Month
                            || (dataNascita.Month == r.DataAssunzione.Month && dataNascita.Day > r.DataAssunzione.Day)) eta--;
                        
                        if (eta < 29) ula.swMinore29Anni = true;                       

                        // A full-time row counts 1. With part-time hours, the weekly base comes
                        // from the variant if set, otherwise from the contract. OrePartTime 20
                        // over 40 gives partTime 50.00 and a value of 0.5; with no weekly base,
                        // partTime stays 100 and the value stays 1.
                        ula.ValoreULA = 1;
                        if (!FunzioniNumeriche.IsNullOrZero(variante.OrePartTime))
                        {
                            decimal partTime = 100;
                            decimal? oreSettimanali = variante.contratti.OreSettimanali;
                            if (!FunzioniNumeriche.IsNullOrZero(variante.OreSettimanali)) oreSettimanali = variante.OreSettimanali;
                            if (!FunzioniNumeriche.IsNullOrZero(oreSettimanali)) partTime = Math.Round(variante.OrePartTime.Value * 100 / oreSettimanali.Value, 2);
                            ula.ValoreULA = ula.ValoreULA * (partTime / 100);
                        }

                        // Days present run from the later of month start and hiring to the earlier
                        // of month end and dismissal, both ends counted. Hired 18 March: 18 to 31
                        // gives 14 days, so the value is zeroed; hired 17 March gives 15 and keeps
                        // it.
                        DateTime inizioperiodo = iniziomese;
                        DateTime fineperiodo = finemese;
                        if (r.DataAssunzione > iniziomese) inizioperiodo = r.DataAssunzione;
                        if (!FunzioniNumeriche.IsNullOrZero(r.DataLicenziamento) && r.DataLicenziamento < fineperiodo) fineperiodo = r.DataLicenziamento.Value;
                        int globale = (int)(fineperiodo - inizioperiodo).TotalDays + 1;
                        if (globale < 15) ula.ValoreULA = Decimal.Zero;
                        
                        // The same value goes into exactly one of the fixed-term or open-ended
                        // columns, so the two columns can be totalled separately.
                        if (swTempoDet) ula.ValoreULATD = ula.ValoreULA;
                        else ula.ValoreULATI = ula.ValoreULA;

                        rule.Add(ula);
                    }
                }
            }
            // A new sorted collection is returned; the unsorted working list is discarded.
            var rules = new ObservableCollection<CalcoloULA.Model.CalcoloULA>(rule.OrderBy(x => x.Progressivo));
            return rules;
        }

        /// <summary>
        /// Returns the company's activities except those with TipoPaghe P, D or T, the same types
        /// the monthly filter rejects. A null company gives an empty collection. Properties are
        /// copied into Attivita through GestioneDB.CopiaProprieta.
        /// </summary>
        internal ObservableCollection<Attivita> CaricaAttivita(Aziende aziendacorrente)
        {

            ObservableCollection<Attivita> rule = new ObservableCollection<Attivita>();
            if (aziendacorrente != null)
            {

            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                foreach (aziendeattivita aa in c.aziendeattivita.Where(x => x.IdAziende == aziendacorrente.Id))
                {
                    if (aa.TipoPaghe is not "P" and not "D" and not "T")
                    {
                        Attivita a = new Attivita();
                        GestioneDB.CopiaProprieta(aa, a);
                        rule.Add(a);
                    }
                }
            }
            }
            return rule;
        }

        /// <summary>
        /// Loads every cost centre, with no company filter, sorted by description and reduced to
        /// Id, Codice and Descrizione for the filter list.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Tabelle> rule = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                foreach (centricosto cc in conn.centricosto.OrderBy(x => x.Descrizione)) {
                    Tabelle t = new Tabelle();
                    t.Id = cc.Id;
                    t.Codice = cc.Codice;
                    t.Descrizione = cc.Descrizione;
                    rule.Add(t);
                }
            }
            return rule;
        }

        /// <summary>
        /// Returns, for the year, one row per qualification and level pair holding the summed
        /// fraction of the year covered by matching variants, rounded to five decimals and sorted
        /// by qualification then level code.
        /// </summary>
        internal ObservableCollection<CalcoloULA.Model.CalcoloULALivello> GetDatiLivello(Aziende AziendaCorrente, Attivita AttivitaCorrente,
                                                                                   int AnnoStampa, bool swEscludiTD, bool swIncludiApprendisti, bool swEscludiSOST)
        {

            // Qualification descriptions are looked up here by code; a code missing from this
            // table makes First below throw InvalidOperationException.
            ObservableCollection<Tabelle> totset33 = GestoreTabelle.GetTabelle(32, OrdineTabelle.CODICE);
            DateTime inizioanno = new DateTime(AnnoStampa, 1, 1);
            DateTime fineanno = inizioanno.AddYears(1).AddDays(-1);
            // 365 or 366 days, the denominator for each stretch's share of the year.
            int numeroDaysAnnoFiscale = (int)(fineanno - inizioanno).Days + 1;

            var rule = new ObservableCollection<CalcoloULA.Model.CalcoloULALivello>();
            var rules = new ObservableCollection<CalcoloULA.Model.CalcoloULA>();

            using (LibreriaDBContext conn = new LibreriaDBContext())
            {

                // Same relationship filter as the monthly query, widened to the year, with levels
                // also loaded because rows are grouped and labelled by level.
                var query = conn.rapportilavoro
                                        .Include(o => o.anagrafica)
                                        .Include(o => o.rapportilavorovarianti)
                                        .Include("rapportilavorovarianti.aziendeattivita")
                                        .Include("rapportilavorovarianti.contratti")
                                        .Include("rapportilavorovarianti.qualifiche")
                                        .Include("rapportilavorovarianti.livelli")
                                        .Where(x => x.IdAzienda == AziendaCorrente.Id
                                                     && x.DataAssunzione <= fineanno
                                                     && (x.DataLicenziamento == null || x.DataLicenziamento >= inizioanno)
                                                     && x.CodiceFiscaleDecuius == null);

                foreach (rapportilavoro rapporto in query)
                {
                    // Declared per relationship, not per variant: once a variant clears it, later
                    // variants of the same relationship are skipped as well.
                    bool swApp = true;
                    // Every variant that overlaps the year counts, each for bridator own stretch. A
                    // change of level or qualification during the year splits the employee across
                    // groups.
                    var variante = rapporto.rapportilavorovarianti.OrderBy(o => o.Decorrenza).Where(x => x.Decorrenza <= fineanno
                                                                                                         && (x.DataFine == null || x.DataFine >= inizioanno));
                    foreach (rapportilavorovarianti variante2Tmp in variante)
                    {
                        // Skips variants outside the chosen activity, with TipoPaghe P, D or T, or
                        // with TipoPaghe O.
                        if (!((AttivitaCorrente == null || variante2Tmp.IdAziendeAttivita == AttivitaCorrente.Id)
                                 && variante2Tmp.aziendeattivita.TipoPaghe is not "P" and not "D" and not "T")
                            || variante2Tmp.aziendeattivita.TipoPaghe == "O")
                            continue;
                        bool swTempoDet = false;
                        bool swCTPSostituzione = false;
                        // Same fixed-term and substitution rules as the monthly calculation,
                        // applied per variant.
                        if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTerminePrevista)) swTempoDet = true;
                        if (variante2Tmp.TipologiaUnilav == "A.02.00") swTempoDet = true;
                        if (variante2Tmp.TipologiaUnilav == "B.02.00") swTempoDet = true;
                        if (variante2Tmp.TipologiaUnilav == "A.02.01") swTempoDet = true;
                        if (variante2Tmp.TipologiaUnilav == "A.02.01") swCTPSostituzione = true;
                        // A variant without a level cannot be grouped, so it is excluded.
                        if (!variante2Tmp.IdLivello.HasValue) swApp = false;
                        if (LibreriaPaghe.Varie.swApprendista(variante2Tmp.qualifiche.QualificaAssicurativa)
                                 && !swIncludiApprendisti)
                            swApp = false;
                        if (!string.IsNullOrEmpty(variante2Tmp.qualifiche.TipoContribuzione))
                        {
                            switch (variante2Tmp.qualifiche.TipoContribuzione.Substring(0, 1).ToUpper())
                            {
                                case "A":
                                case "B":
                                case "C":
                                case "D":
                                case "E":
                                case "F":
                                    swApp = false;
                                    break;
                            }
                            if (variante2Tmp.qualifiche.TipoContribuzione == "82") swCTPSostituzione = true;
                        }
                        // Here && is used; the result matches the & form in the monthly method.
                        if (swEscludiTD && swTempoDet) swApp = false;
                        if (swEscludiSOST && swCTPSostituzione) swApp = false;

                        // The stretch runs from the later of year start and the variant's
                        // Decorrenza to the earliest of year end, dismissal and the variant's
                        // DataFine. A variant from 1 Jul 2023 with no end gives 184 days, so
                        // 184/365 ≈ 0.50411 after final rounding.
                        DateTime inizioperiodo = inizioanno;
                        DateTime fineperiodo = fineanno;
                        if (variante2Tmp.Decorrenza > inizioanno) inizioperiodo = variante2Tmp.Decorrenza;
                        if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento)
                            && rapporto.DataLicenziamento < fineperiodo) fineperiodo = rapporto.DataLicenziamento.Value;
                        if (!FunzioniNumeriche.IsNullOrZero(variante2Tmp.DataFine)
                            && variante2Tmp.DataFine < fineperiodo) fineperiodo = variante2Tmp.DataFine.Value;
                        int globale = (int)(fineperiodo - inizioperiodo).Days + 1;
                        // Decimal division keeps the fraction; integer division would give 0 for
                        // any stretch shorter than a year.
                        decimal valoreperiodo = globale / (decimal)numeroDaysAnnoFiscale;

                        // Excluded variants and zero-length stretches add nothing to either
                        // collection.
                        if (swApp == false || (valoreperiodo == decimal.Zero)) continue;

                        // Checks whether the qualification and level pair already has a row, so
                        // each pair appears once.
                        bool ecistecodice = false;
                        foreach (var ula in rule.Where(x => x.QualificaAssicurativa == variante2Tmp.qualifiche.QualificaAssicurativa && x.IdLivello == variante2Tmp.IdLivello))
                        {
                            if (ula.QualificaAssicurativa == variante2Tmp.qualifiche.QualificaAssicurativa
                                && ula.IdLivello == variante2Tmp.IdLivello)
                            {
                                ecistecodice = true;
                            }
                        }
                        if (ecistecodice == false)
                        {
                            var ula = new CalcoloULA.Model.CalcoloULALivello();
                            // The group row is created on first sight of the pair, taking its
                            // description from the table and its level code from the variant.
                            ula.DescrizioneQualifica = totset33.First(x => x.Codice == variante2Tmp.qualifiche.QualificaAssicurativa).Descrizione;
                            ula.QualificaAssicurativa = variante2Tmp.qualifiche.QualificaAssicurativa;
                            ula.IdLivello = variante2Tmp.IdLivello.Value;
                            ula.CodiceLivello = variante2Tmp.livelli.Codice;
                            rule.Add(ula);
                        }
                        // Adds the stretch's fraction to its group, so a relationship whose level
                        // changes mid-year is split across groups in proportion to days.
                        var ula2 = rule.First(x => x.QualificaAssicurativa == variante2Tmp.qualifiche.QualificaAssicurativa && x.IdLivello == variante2Tmp.IdLivello);
                        ula2.Valore += valoreperiodo;

                        // One row per hiring number collects worked days across all bridator variants.
                        var ulaDipendente = rules.FirstOrDefault(x => x.Progressivo == rapporto.ProgressivoAssunzione);
                        // A per-employee row is created on the first counted variant and reused
                        // for later ones.
                        if (ulaDipendente == null)
                        {
                            ulaDipendente = new CalcoloULA.Model.CalcoloULA();
                            ulaDipendente.Progressivo = rapporto.ProgressivoAssunzione;
                            ulaDipendente.DataAssunzione = rapporto.DataAssunzione;
                            ulaDipendente.DataLicenziamento = rapporto.DataLicenziamento;
                            rules.Add(ulaDipendente);
                        }
                        // Accumulates the stretch's days into GiorniLavorati through
                        // FunzioniNumeriche.AggiungiValore.
                        ulaDipendente.GiorniLavorati = FunzioniNumeriche.AggiungiValore(ulaDipendente.GiorniLavorati, (decimal)globale);
                    }
                }
            }
            // Rounding happens once after all sums, so the per-stretch fractions are not rounded
            // individually.
            foreach (var ula in rule) ula.Valore = FunzioniNumeriche.Arrotonda(ula.Valore, 5);
            // The returned collection is a new sorted copy of the group rows.
            return new ObservableCollection<CalcoloULA.Model.CalcoloULALivello>(rule.OrderBy(x => x.QualificaAssicurativa).ThenBy(x => x.CodiceLivello));
        }

    }

}
