using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using VersamentiDipendenti.Model;

namespace VersamentiDipendenti.DataAccess
{
    public partial class VersamentiDipendentiProvider
    {
        /// <summary>
        /// One row for each employee of the activity with payslips in the month (of any payslip
        /// type), named after the employee's registry, with what those payslips pay out.
        /// </summary>
        private ObservableCollection<Model.VersamentiDipendenti> GetListaVersamenti(int idattivitaazienda, int anno, int mese)
        {
            int mesecompetenza = anno * 100 + mese;
            var lista = new ObservableCollection<Model.VersamentiDipendenti>();

            using (var context = new LibreriaDBContext())
            {
                var cedolini = (from Tced in context.cedolini
                                where Tced.rapportilavorovarianti.IdAziendeAttivita == idattivitaazienda && Tced.cedolinitipi.MeseCompetenza == mesecompetenza
                                orderby Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane, Tced.Id
                                select new
                                {
                                    IdRapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                                    Dipendente = Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                                    Piede = Tced.cedolinipiede.FirstOrDefault(),
                                    Enti = Tced.cedolinienti.ToList(),
                                    TassoInail = context.aziendeinailposizionianno.Where(x => x.IdInailPosizioni == Tced.IdPosizioneInail && x.Anno == anno)
                                        .Select(x => (x.Tasso ?? 0) + (x.TassoSilicosiAsbestosi ?? 0)).FirstOrDefault()
                                }).ToList();

                foreach (var cedolino in cedolini)
                {
                    // Several payslips of one employment in the month add into one row.
                    var riga = lista.FirstOrDefault(x => x.IdRapporto == cedolino.IdRapporto);
                    if (riga == null)
                    {
                        riga = new Model.VersamentiDipendenti { IdAttivita = idattivitaazienda, IdRapporto = cedolino.IdRapporto, Dipendente = cedolino.Dipendente };
                        lista.Add(riga);
                    }
                    AggiungiCedolino(riga, cedolino.Piede, cedolino.Enti, cedolino.TassoInail);
                }
            }

            return lista;
        }

        /// <summary>
        /// Adds one payslip to the employee's row: the net pay and the tax withheld; INPS as the
        /// contribution less its TFR reductions; the other bodies' lines (type A) as employer
        /// contributions (CEnti) and employee withholdings (AltEnti); the tax bonuses advanced in
        /// the pay, which the tax payment recovers, as a negative amount; the pension funds with
        /// the TFR paid to them; the building-trade fund's line (type E) whole; the bilateral
        /// bodies; the union dues; and the INAIL premium, the INPS base at the rate per thousand
        /// of the payslip's INAIL position.
        /// </summary>
        internal static void AggiungiCedolino(Model.VersamentiDipendenti riga, cedolinipiede piede, IEnumerable<cedolinienti> enti, decimal tassoinail)
        {
            if (piede != null)
            {
                riga.Netto = FunzioniNumeriche.AggiungiValore(riga.Netto, piede.Netto);
                riga.Irpef = FunzioniNumeriche.AggiungiValore(riga.Irpef, piede.RitenuteFiscali);
                riga.Inps += V(piede.ContributoInps) + V(piede.ContributoRinnovo) - V(piede.RiduzioneInpsDl203Fondo) - V(piede.RiduzioneInpsDl203Tesoreria)
                    - V(piede.RiduzioneInpsTfrFondo) - V(piede.RiduzioneInpsTfrTesoreria);
                riga.Bonus -= V(piede.BonusDL662014) + V(piede.BonusDL32020) + V(piede.BonusFiscale);
                riga.Fondi += V(piede.FondiContributiAzienda) + V(piede.FondiContributiDipendente) + V(piede.AccantonamentoTfrFondo);
                riga.EntiBilaterali += V(piede.EntiBilateraliContributiAzienda) + V(piede.EntiBilateraliContributiDipendente);
                riga.Sindacato += V(piede.RitenuteSindacali);
                riga.Inail += FunzioniNumeriche.Arrotonda(V(piede.ImponibilprineVane) * tassoinail / 1000, 2);
            }

            foreach (var ente in enti ?? Enumerable.Empty<cedolinienti>())
            {
                decimal azienda = V(ente.ContributoAzienda1) + V(ente.ContributoAzienda2) + V(ente.ContributoAzienda3);
                decimal dipendente = V(ente.ContributoDipendente1) + V(ente.ContributoDipendente2) + V(ente.ContributoDipendente3);
                switch (ente.Tipo)
                {
                    case "A":
                        riga.CEnti += azienda;
                        riga.AltEnti += dipendente;
                        break;
                    case "E":
                        riga.CEdile += azienda + dipendente + V(ente.ContributoApe) + V(ente.ContributoFSN);
                        break;
                }
            }
        }

        private static decimal V(decimal? valore) => valore ?? 0;

        /// <summary>
        /// The records of the ENPAIA monthly file: one for each payslip line of the given bodies in
        /// the month, for the company's employees.
        /// </summary>
        internal ObservableCollection<ElencoENPAIA> CaricaENPAIA(int idazienda, int anno, int mese, List<int> listaidenti)
        {
            int mesecompetenza = anno * 100 + mese;
            DateTime inizio = new DateTime(anno, mese, 1);
            var lista = new ObservableCollection<ElencoENPAIA>();
            if (listaidenti == null || listaidenti.Count == 0)
                return lista;

            using (var context = new LibreriaDBContext())
            {
                var righe = (from Tente in context.cedolinienti
                             where Tente.IdEnte != null && listaidenti.Contains(Tente.IdEnte.Value)
                                && Tente.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza
                                && Tente.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                             orderby Tente.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Tente.Id
                             select new
                             {
                                 Rapporto = Tente.cedolini.rapportilavorovarianti.rapportilavoro,
                                 Tente.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica.CodiceFiscale,
                                 TipoCedolino = Tente.cedolini.cedolinitipi.Tipo,
                                 Tente.Imponibile1,
                                 OreAssenza = (Tente.cedolini.OreMalattia ?? 0) + (Tente.cedolini.OreInfortunio ?? 0) + (Tente.cedolini.OreAltriEventi ?? 0),
                                 Tente.cedolini.RetribuzioneOraria,
                                 // The rates in force on the first day of the month, as the payslip applied them.
                                 Aliquota = Tente.ritenuteenti.ritenutecontributi.Where(c => c.Decorrenza <= inizio).OrderByDescending(c => c.Decorrenza)
                                     .Select(c => (c.CtrAzienda1 ?? 0) + (c.CtrDipendente1 ?? 0)).FirstOrDefault()
                             }).ToList();

                foreach (var r in righe)
                {
                    lista.Add(RigaENPAIA(r.CodiceFiscale, r.Rapporto.ProgressivoAssunzione, r.TipoCedolino, r.Rapporto.DataAssunzione, r.Rapporto.DataLicenziamento,
                        r.Rapporto.DataTerminePrevista != null, r.Aliquota, V(r.Imponibile1), r.OreAssenza * V(r.RetribuzioneOraria), anno, mese));
                }
            }

            return lista;
        }

        /// <summary>
        /// One record, its fields at their widths: the employee's number (6 digits), the payslip
        /// type (1), the days worked in the month from and to as MMDD (4 each, clipped by hiring and
        /// leaving), the rate in hundredths of a percent (5), the pay on which the rate applies in
        /// cents (9), S for a fixed-term employment else N (1), the notional pay of the hours of
        /// sickness, injury and other absences in cents (9), the year.
        /// </summary>
        internal static ElencoENPAIA RigaENPAIA(string codicefiscale, int progressivo, string tipocedolino, DateTime assunzione, DateTime? licenziamento,
            bool determinato, decimal aliquota, decimal retribuzione, decimal figurativa, int anno, int mese)
        {
            DateTime inizio = new DateTime(anno, mese, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            DateTime dal = assunzione > inizio ? assunzione : inizio;
            DateTime al = licenziamento != null && licenziamento < fine ? licenziamento.Value : fine;

            return new ElencoENPAIA
            {
                CODFISC = codicefiscale ?? string.Empty,
                PROGRDIP = progressivo.ToString("000000"),
                TIPORETR = (tipocedolino ?? string.Empty).PadRight(1).Substring(0, 1),
                MGDAL = dal.ToString("MMdd"),
                MGAL = al.ToString("MMdd"),
                ALIQUOTA = Math.Round(aliquota * 100).ToString("00000"),
                RETRIBU = Math.Round(retribuzione * 100).ToString("000000000"),
                OCCASIO = determinato ? "S" : "N",
                FIGURAT = Math.Round(figurativa * 100).ToString("000000000"),
                ANNORIF = anno.ToString()
            };
        }
    }
}
