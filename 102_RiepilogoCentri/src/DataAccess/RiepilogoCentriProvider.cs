/*
 * Builds a per-cost-centre summary of one month's payroll cost. LeggiCedolini runs the raw SQL in
 * QueryCedolini with the company, the optional activity, the year, the yyyymm month and the three
 * payslip-type switches, and turns each row into a CedolinoCentro, keeping nulls as null.
 * Riepiloga then groups those objects by cost centre and adds them into Model.RiepilogoCentri
 * rows. The three public GetDatiStampa methods differ only in the two flags they pass to
 * Riepiloga, which switch on the matured accruals and then the used or paid ones. Riepiloga is
 * static and touches no database, so it can be fed any sequence of CedolinoCentro.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace RiepilogoCentri.DataAccess
{
    /// <summary>
    /// Reads the payslips of one month of the company (or of one activity) and sums them by cost
    /// centre: pay and employer contributions, then the accruals matured and those used or paid.
    /// </summary>
    public class RiepilogoCentriProvider
    {
        /// <summary>
        /// Employer cost of each payslip, as the other payroll summaries read it: INPS net of the
        /// employee's share and of the TFR reductions, the other bodies' employer shares, and the
        /// TFR provision net of the IVS contribution on it. Payslip types O, A and U are chosen by
        /// the three switches.
        /// </summary>
        private const string QueryCedolini = @"select cedolini.IdCentroCosto, centricosto.Codice, centricosto.Descrizione, rapportilavorovarianti.IdRapportoLavoro,
cedolini.OreLavorate, cedolini.RetribuzioneMensile, cedolini.RetribuzioneGiornaliera, cedolini.RetribuzioneOraria,
cedolini.CoefficienteMensilita, cedolini.CoefficienteFerie, cedolini.CoefficientePermessi, cedolini.FerieMese, cedolini.PermessiMese,
isnull(cedolini.TredicesimaMese, 0) + isnull(cedolini.QuattordicesimaMese, 0) as MensilitaPagate,
contratti.NumeroMensilita, rapportilavoro.TipoMaturazioneFerie, rapportilavoro.TipoMaturazionePermessi,
cedolinipiede.CompetenzeLorde, cedolinipiede.ImponibilprineVane, cedolinipiede.EntiBilateraliContributiAzienda, cedolinipiede.FondiContributiAzienda,
isnull(cedolinipiede.ContributoInps, 0) + isnull(cedolinipiede.ContributoRinnovo, 0) - isnull(cedolinipiede.RiduzioneInpsDl203Fondo, 0) - isnull(cedolinipiede.RiduzioneInpsDl203Tesoreria, 0)
 - isnull(cedolinipiede.RiduzioneInpsTfrFondo, 0) - isnull(cedolinipiede.RiduzioneInpsTfrTesoreria, 0)
 - isnull((select sum(ContributoDipendente1) from cedolinienti where cedolinienti.IdCedolini = cedolini.Id and cedolinienti.Tipo = 'I'), 0) as ContributiInps,
(select sum(isnull(ContributoAzienda1, 0) + case when Tipo = 'A' then isnull(ContributoAzienda2, 0) + isnull(ContributoAzienda3, 0) else 0 end) from cedolinienti where cedolinienti.IdCedolini = cedolini.Id and cedolinienti.Tipo in ('E', 'A')) as ContributiEnti,
isnull(cedolinipiede.AccantonamentoTfrAzienda, 0) + isnull(cedolinipiede.AccantonamentoTfrFondo, 0) - isnull(cedolinipiede.ContributoIvsTfrAzienda, 0) - isnull(cedolinipiede.ContributoIvsTfrFondo, 0) as QuotaAccantonamento,
(select sum(presenze.Valore) from presenze inner join presenzecodici on presenzecodici.Id = presenze.IdCodicePresenza where presenze.IdCedolini = cedolini.Id and presenzecodici.Tipo = 21) as OreStraordinario,
(select top 1 isnull(Tasso, 0) + isnull(TassoSilicosiAsbestosi, 0) from aziendeinailposizionianno where aziendeinailposizionianno.IdInailPosizioni = cedolini.IdPosizioneInail and aziendeinailposizionianno.Anno = @anno) as TassoInail
from cedolini
inner join cedolinitipi on cedolinitipi.Id = cedolini.IdCedoliniTipi
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
inner join rapportilavoro on rapportilavoro.Id = rapportilavorovarianti.IdRapportoLavoro
inner join contratti on contratti.Id = rapportilavorovarianti.IdContratto
left join centricosto on centricosto.Id = cedolini.IdCentroCosto
left join cedolinipiede on cedolinipiede.IdCedolini = cedolini.Id
where rapportilavoro.IdAzienda = @idazienda and (@idattivita = 0 or rapportilavorovarianti.IdAziendeAttivita = @idattivita)
and cedolinitipi.MeseCompetenza = @mesecompetenza
and ((cedolinitipi.Tipo = 'O' and @ordinaria = 1) or (cedolinitipi.Tipo = 'A' and @mensilitaaggiuntive = 1) or (cedolinitipi.Tipo = 'U' and @ulterioreelaborazione = 1))";

        /// <summary>
        /// The activities of the company.
        /// </summary>
        public ObservableCollection<Attivita> CaricaAttivita(int idazienda)
        {
            using LibreriaDBContext db = new LibreriaDBContext();
            // ToList runs the company filter in the database; the projection to Attivita then
            // happens in memory.
            return new ObservableCollection<Attivita>(db.aziendeattivita.Where(x => x.IdAziende == idazienda).ToList()
                .Select(x => new Attivita { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione, IdSede = x.IdSede }));
        }

        /// <summary>
        /// Pay and employer contributions of the month by cost centre.
        /// </summary>
        public ObservableCollection<Model.RiepilogoCentri> GetDatiStampa(Aziende azienda, Attivita attivita, int mese, int anno, bool swordinaria, bool swmensilitaaggiuntive, bool swulterioreelaborazione)
        {
            // With both flags false Riepiloga fills only the cost columns and skips both accrual
            // blocks.
            return Riepiloga(LeggiCedolini(azienda, attivita, mese, anno, swordinaria, swmensilitaaggiuntive, swulterioreelaborazione), mese, false, false);
        }

        /// <summary>
        /// As GetDatiStampa, with the accruals matured in the month beside the cost.
        /// </summary>
        public ObservableCollection<Model.RiepilogoCentri> GetDatiStampaRatei(Aziende azienda, Attivita attivita, int mese, int anno, bool swordinaria, bool swmensilitaaggiuntive, bool swulterioreelaborazione)
        {
            // ratei true and goduti false: the matured-accrual block runs and the used/paid block
            // is skipped.
            return Riepiloga(LeggiCedolini(azienda, attivita, mese, anno, swordinaria, swmensilitaaggiuntive, swulterioreelaborazione), mese, true, false);
        }

        /// <summary>
        /// As GetDatiStampaRatei, with the accruals used or paid in the month.
        /// </summary>
        public ObservableCollection<Model.RiepilogoCentri> GetDatiStampaRateiDipendenti(Aziende azienda, Attivita attivita, int mese, int anno, bool swordinaria, bool swmensilitaaggiuntive, bool swulterioreelaborazione)
        {
            // Both blocks run. Each of the three methods reads the payslips from the database
            // again.
            return Riepiloga(LeggiCedolini(azienda, attivita, mese, anno, swordinaria, swmensilitaaggiuntive, swulterioreelaborazione), mese, true, true);
        }

        /// <summary>
        /// Runs QueryCedolini over the context's own connection and copies each row into a
        /// CedolinoCentro. The reader, command and context are disposed in reverse order of their
        /// using declarations when the method returns, after the list is complete.
        /// </summary>
        private List<CedolinoCentro> LeggiCedolini(Aziende azienda, Attivita attivita, int mese, int anno, bool swordinaria, bool swmensilitaaggiuntive, bool swulterioreelaborazione)
        {
            List<CedolinoCentro> cedolini = new List<CedolinoCentro>();
            using LibreriaDBContext db = new LibreriaDBContext();
            using DbCommand command = db.Database.GetDbConnection().CreateCommand();
            command.CommandText = QueryCedolini;
            // The command may run for up to 300 seconds; the query evaluates several correlated
            // subqueries for every payslip.
            command.CommandTimeout = 300;
            command.Parameters.Add(Varie.ImpostaParametro("@idazienda", azienda.Id, DbType.Int32));
            // A null activity is sent as 0, which the query's @idattivita = 0 test reads as every
            // activity of the company.
            command.Parameters.Add(Varie.ImpostaParametro("@idattivita", attivita == null ? 0 : attivita.Id, DbType.Int32));
            command.Parameters.Add(Varie.ImpostaParametro("@anno", anno, DbType.Int32));
            // The month filter is the year times 100 plus the month, so month 3 becomes the year
            // followed by 03 (yyyymm), the form compared with cedolinitipi.MeseCompetenza. @anno
            // alone selects the year of the INAIL rate.
            command.Parameters.Add(Varie.ImpostaParametro("@mesecompetenza", anno * 100 + mese, DbType.Int32));
            command.Parameters.Add(Varie.ImpostaParametro("@ordinaria", swordinaria, DbType.Boolean));
            command.Parameters.Add(Varie.ImpostaParametro("@mensilitaaggiuntive", swmensilitaaggiuntive, DbType.Boolean));
            command.Parameters.Add(Varie.ImpostaParametro("@ulterioreelaborazione", swulterioreelaborazione, DbType.Boolean));
            // The command was built on the raw connection, so the connection must be opened
            // through the context before ExecuteReader.
            db.Database.OpenConnection();
            using DbDataReader reader = command.ExecuteReader();
            while (reader.Read())
            {
                // A payslip with no cost centre gets IdCentroCosto 0, which puts all such payslips
                // in one group in Riepiloga. Its code and description stay null, because string
                // columns read with as become null on DBNull.
                cedolini.Add(new CedolinoCentro
                {
                    IdCentroCosto = reader["IdCentroCosto"] == DBNull.Value ? 0 : Convert.ToInt32(reader["IdCentroCosto"]),
                    CodiceCentro = reader["Codice"] as string,
                    DescrizioneCentro = reader["Descrizione"] as string,
                    IdRapportoLavoro = Convert.ToInt32(reader["IdRapportoLavoro"]),
                    OreLavorate = Leggi(reader, "OreLavorate"),
                    OreStraordinario = Leggi(reader, "OreStraordinario"),
                    Lordo = Leggi(reader, "CompetenzeLorde"),
                    Imponibile = Leggi(reader, "ImponibilprineVane"),
                    EntiBilaterali = Leggi(reader, "EntiBilateraliContributiAzienda"),
                    ContributiFondi = Leggi(reader, "FondiContributiAzienda"),
                    ContributiInps = Leggi(reader, "ContributiInps"),
                    ContributiEnti = Leggi(reader, "ContributiEnti"),
                    QuotaAccantonamento = Leggi(reader, "QuotaAccantonamento"),
                    TassoInail = Leggi(reader, "TassoInail"),
                    RetribuzioneMensile = Leggi(reader, "RetribuzioneMensile"),
                    RetribuzioneGiornaliera = Leggi(reader, "RetribuzioneGiornaliera"),
                    RetribuzioneOraria = Leggi(reader, "RetribuzioneOraria"),
                    NumeroMensilita = Leggi(reader, "NumeroMensilita"),
                    TipoMaturazioneFerie = reader["TipoMaturazioneFerie"] as string,
                    TipoMaturazionePermessi = reader["TipoMaturazionePermessi"] as string,
                    CoefficienteMensilita = Leggi(reader, "CoefficienteMensilita"),
                    CoefficienteFerie = Leggi(reader, "CoefficienteFerie"),
                    CoefficientePermessi = Leggi(reader, "CoefficientePermessi"),
                    FerieMese = Leggi(reader, "FerieMese"),
                    PermessiMese = Leggi(reader, "PermessiMese"),
                    MensilitaPagate = Leggi(reader, "MensilitaPagate"),
                });
            }
            return cedolini;
        }

        private static decimal? Leggi(DbDataReader reader, string campo)
        {
            // DBNull becomes null and any other value is converted with Convert.ToDecimal, so
            // integer columns such as NumeroMensilita also arrive as decimal?.
            return reader[campo] == DBNull.Value ? null : Convert.ToDecimal(reader[campo]);
        }

        private static decimal? Arrotonda(decimal? valore)
        {
            // Null passes through unchanged; other values go to FunzioniNumeriche.Arrotonda with 2
            // decimals. Every per-payslip figure derived in Riepiloga is rounded here before it is
            // added, so the totals are sums of rounded amounts.
            return valore == null ? null : FunzioniNumeriche.Arrotonda(valore.Value, 2);
        }

        /// <summary>
        /// One row per cost centre (payslips with none under IdReparto 0), sorted by code. INAIL is
        /// the social-security base at the position's yearly rate per thousand. An accrual is
        /// valued at the monthly pay for a twelfth of the 13th month (and of the 14th where the
        /// contract has more than 13 payments), and at the daily or hourly pay for holidays and
        /// leave, as they mature ("G" in days, otherwise hours); on each accrual come INPS at the
        /// payslip's own employer rate (its INPS cost over its base), INAIL at the same rate as
        /// the pay and the TFR share of 1/13.5. The used holidays and leave and the paid 13th and
        /// 14th months are valued the same way.
        /// </summary>
        public static ObservableCollection<Model.RiepilogoCentri> Riepiloga(IEnumerable<CedolinoCentro> cedolini, int mese, bool ratei, bool goduti)
        {
            ObservableCollection<Model.RiepilogoCentri> risultato = new ObservableCollection<Model.RiepilogoCentri>();
            // Groups by IdCentroCosto and orders the groups by the code of their first payslip.
            // The null code of the group with id 0 sorts before any other code under the default
            // string comparer.
            foreach (var centro in cedolini.GroupBy(c => c.IdCentroCosto).OrderBy(g => g.First().CodiceCentro))
            {
                // NumeroDipendenti counts distinct IdRapportoLavoro values, so an employee with
                // both an ordinary and an additional payslip in the month is counted once.
                Model.RiepilogoCentri riga = new Model.RiepilogoCentri
                {
                    IdReparto = centro.Key,
                    CodiceReparto = centro.First().CodiceCentro,
                    Reparto = centro.First().DescrizioneCentro,
                    Mese = mese,
                    NumeroDipendenti = centro.Select(c => c.IdRapportoLavoro).Distinct().Count(),
                };
                foreach (CedolinoCentro c in centro)
                {
                    // The payslip's own employer INPS rate: ContributiInps 300 on an Imponibile of
                    // 1000 gives 0.30. When FunzioniNumeriche.IsNullOrZero holds for the base, the
                    // rate is 0 and no division is done. A null ContributiInps on a nonzero base
                    // gives null.
                    decimal? aliquotainps = FunzioniNumeriche.IsNullOrZero(c.Imponibile) ? 0 : c.ContributiInps / c.Imponibile;
                    // TassoInail is per thousand: a rate of 16 becomes 0.016, and on an Imponibile
                    // of 1000 the INAIL cost added below is 16.00. A missing rate counts as 0.
                    decimal? tassoinail = (c.TassoInail ?? 0) / 1000;
                    // "G" selects the daily pay; any other value, null included, selects the
                    // hourly pay. The same rule picks the rate for leave on the next line.
                    decimal? tariffaferie = c.TipoMaturazioneFerie == "G" ? c.RetribuzioneGiornaliera : c.RetribuzioneOraria;
                    decimal? tariffapermessi = c.TipoMaturazionePermessi == "G" ? c.RetribuzioneGiornaliera : c.RetribuzioneOraria;
                    riga.OreLavorate = FunzioniNumeriche.AggiungiValore(riga.OreLavorate, c.OreLavorate);
                    riga.OreStraordinario = FunzioniNumeriche.AggiungiValore(riga.OreStraordinario, c.OreStraordinario);
                    riga.Lordo = FunzioniNumeriche.AggiungiValore(riga.Lordo, c.Lordo);
                    riga.EntiBilaterali = FunzioniNumeriche.AggiungiValore(riga.EntiBilaterali, c.EntiBilaterali);
                    riga.ContributiFondi = FunzioniNumeriche.AggiungiValore(riga.ContributiFondi, c.ContributiFondi);
                    riga.ContributiEnti = FunzioniNumeriche.AggiungiValore(riga.ContributiEnti, c.ContributiEnti);
                    riga.ContributiInps = FunzioniNumeriche.AggiungiValore(riga.ContributiInps, c.ContributiInps);
                    // INAIL is not read from the payslip but computed here from the base and the
                    // rate. A null Imponibile makes the product null.
                    riga.ContributiInail = FunzioniNumeriche.AggiungiValore(riga.ContributiInail, Arrotonda(c.Imponibile * tassoinail));
                    riga.QuotaAccantonamento = FunzioniNumeriche.AggiungiValore(riga.QuotaAccantonamento, c.QuotaAccantonamento);
                    if (ratei)
                    {
                        // With RetribuzioneMensile 1500 and CoefficienteMensilita 1 the 13th-month
                        // accrual is 1500 * 1 / 12 = 125.00. A null in either operand gives null.
                        decimal? rateo13ma = Arrotonda(c.RetribuzioneMensile * c.CoefficienteMensilita / 12);
                        // The 14th-month accrual copies the 13th only when NumeroMensilita is
                        // above 13, so 14 gives 125.00 in the example. A value of 13 or null gives
                        // null.
                        decimal? rateo14ma = c.NumeroMensilita > 13 ? rateo13ma : null;
                        // With CoefficienteFerie 2 and a daily pay of 60, the holiday accrual is
                        // 120.00.
                        decimal? rateoferie = Arrotonda(c.CoefficienteFerie * tariffaferie);
                        decimal? rateopermessi = Arrotonda(c.CoefficientePermessi * tariffapermessi);
                        // Nulls count as zero here, so totaleratei is never null: 125 + 125 + 120
                        // + 0 = 370 in the example.
                        decimal totaleratei = (rateo13ma ?? 0) + (rateo14ma ?? 0) + (rateoferie ?? 0) + (rateopermessi ?? 0);
                        riga.Rateo13ma = FunzioniNumeriche.AggiungiValore(riga.Rateo13ma, rateo13ma);
                        riga.Rateo14ma = FunzioniNumeriche.AggiungiValore(riga.Rateo14ma, rateo14ma);
                        riga.RateoFerie = FunzioniNumeriche.AggiungiValore(riga.RateoFerie, rateoferie);
                        riga.RateoPermessi = FunzioniNumeriche.AggiungiValore(riga.RateoPermessi, rateopermessi);
                        // The contributions on the accruals apply the payslip's rates to the
                        // total. In the example that is 370 * 0.30 = 111.00 for INPS, 370 * 0.016
                        // = 5.92 for INAIL and 370 / 13.5 = 27.41 for the TFR share.
                        riga.ContributiInpsRatei = FunzioniNumeriche.AggiungiValore(riga.ContributiInpsRatei, Arrotonda(totaleratei * aliquotainps));
                        riga.ContributiInailRatei = FunzioniNumeriche.AggiungiValore(riga.ContributiInailRatei, Arrotonda(totaleratei * tassoinail));
                        riga.QuotaAccantonamentoRatei = FunzioniNumeriche.AggiungiValore(riga.QuotaAccantonamentoRatei, Arrotonda(totaleratei / 13.5m));
                    }
                    if (goduti)
                    {
                        // MensilitaPagate is TredicesimaMese plus QuattordicesimaMese from the
                        // query, valued at a twelfth of the monthly pay per unit. For example, 6
                        // with a monthly pay of 1500 gives 750.00.
                        decimal? pagatima = Arrotonda(c.RetribuzioneMensile * c.MensilitaPagate / 12);
                        decimal? valoreferie = Arrotonda(c.FerieMese * tariffaferie);
                        decimal? valorepermessi = Arrotonda(c.PermessiMese * tariffapermessi);
                        // pagatifp and pagati treat null parts as zero and are never null, while
                        // each part keeps its own null in the per-item columns below.
                        decimal pagatifp = (valoreferie ?? 0) + (valorepermessi ?? 0);
                        decimal pagati = (pagatima ?? 0) + pagatifp;
                        riga.RateiPagatiMa = FunzioniNumeriche.AggiungiValore(riga.RateiPagatiMa, pagatima);
                        riga.RateiPagatiFp = FunzioniNumeriche.AggiungiValore(riga.RateiPagatiFp, pagatifp);
                        riga.RateiPagati = FunzioniNumeriche.AggiungiValore(riga.RateiPagati, pagati);
                        // The same rates used for the accruals are applied to what was paid or
                        // used in the month.
                        riga.ContributiInpsRateiPagati = FunzioniNumeriche.AggiungiValore(riga.ContributiInpsRateiPagati, Arrotonda(pagati * aliquotainps));
                        riga.ContributiInailRateiPagati = FunzioniNumeriche.AggiungiValore(riga.ContributiInailRateiPagati, Arrotonda(pagati * tassoinail));
                        riga.QuotaAccantonamentoRateiPagati = FunzioniNumeriche.AggiungiValore(riga.QuotaAccantonamentoRateiPagati, Arrotonda(pagati / 13.5m));
                        // The used quantities are added as read, in days or hours as the matching
                        // TipoMaturazione says, beside their value.
                        riga.FerieGodute = FunzioniNumeriche.AggiungiValore(riga.FerieGodute, c.FerieMese);
                        riga.ValoreFerieGodute = FunzioniNumeriche.AggiungiValore(riga.ValoreFerieGodute, valoreferie);
                        riga.ContributiInpsFerieGodute = FunzioniNumeriche.AggiungiValore(riga.ContributiInpsFerieGodute, Arrotonda(valoreferie * aliquotainps));
                        riga.ContributiInailFerieGodute = FunzioniNumeriche.AggiungiValore(riga.ContributiInailFerieGodute, Arrotonda(valoreferie * tassoinail));
                        riga.PermessiGoduti = FunzioniNumeriche.AggiungiValore(riga.PermessiGoduti, c.PermessiMese);
                        riga.ValorePermessiGoduti = FunzioniNumeriche.AggiungiValore(riga.ValorePermessiGoduti, valorepermessi);
                        riga.ContributiInpsPermessiGoduti = FunzioniNumeriche.AggiungiValore(riga.ContributiInpsPermessiGoduti, Arrotonda(valorepermessi * aliquotainps));
                        riga.ContributiInailPermessiGoduti = FunzioniNumeriche.AggiungiValore(riga.ContributiInailPermessiGoduti, Arrotonda(valorepermessi * tassoinail));
                    }
                }
                // Each group yields exactly one row, so an empty input gives an empty collection.
                risultato.Add(riga);
            }
            return risultato;
        }
    }

    /// <summary>
    /// One payslip as the summary reads it, with its employer costs already summed by the query.
    /// </summary>
    public class CedolinoCentro
    {
        /// <summary>
        /// 0 when the payslip has no cost centre, as set by LeggiCedolini.
        /// </summary>
        public int IdCentroCosto { get; set; }
        public string CodiceCentro { get; set; }
        public string DescrizioneCentro { get; set; }
        public int IdRapportoLavoro { get; set; }
        public decimal? OreLavorate { get; set; }
        public decimal? OreStraordinario { get; set; }
        public decimal? Lordo { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? EntiBilaterali { get; set; }
        public decimal? ContributiFondi { get; set; }
        /// <summary>
        /// Employer INPS already net of the employee share and of the reductions, as computed in
        /// the query. Divided by Imponibile it gives the payslip's rate.
        /// </summary>
        public decimal? ContributiInps { get; set; }
        public decimal? ContributiEnti { get; set; }
        public decimal? QuotaAccantonamento { get; set; }
        /// <summary>
        /// INAIL rate per thousand for the payslip's INAIL position in the requested year;
        /// Riepiloga divides it by 1000.
        /// </summary>
        public decimal? TassoInail { get; set; }
        public decimal? RetribuzioneMensile { get; set; }
        public decimal? RetribuzioneGiornaliera { get; set; }
        public decimal? RetribuzioneOraria { get; set; }
        /// <summary>
        /// A value above 13 makes Riepiloga accrue a 14th month equal to the 13th.
        /// </summary>
        public decimal? NumeroMensilita { get; set; }
        /// <summary>
        /// "G" prices holidays at RetribuzioneGiornaliera; any other value prices them at
        /// RetribuzioneOraria.
        /// </summary>
        public string TipoMaturazioneFerie { get; set; }
        /// <summary>
        /// Same rule as for holidays, applied to leave.
        /// </summary>
        public string TipoMaturazionePermessi { get; set; }
        /// <summary>
        /// Multipliers for the share matured in the month: the monthly pay times
        /// CoefficienteMensilita over 12 for each extra month, and CoefficienteFerie or
        /// CoefficientePermessi times the day or hour rate.
        /// </summary>
        public decimal? CoefficienteMensilita { get; set; }
        public decimal? CoefficienteFerie { get; set; }
        public decimal? CoefficientePermessi { get; set; }
        /// <summary>
        /// Holidays and leave used in the month, priced at the same rate as their accruals.
        /// </summary>
        public decimal? FerieMese { get; set; }
        public decimal? PermessiMese { get; set; }
        /// <summary>
        /// Sum of the 13th- and 14th-month amounts paid on the payslip, with nulls taken as zero by
        /// the query.
        /// </summary>
        public decimal? MensilitaPagate { get; set; }
    }
}
