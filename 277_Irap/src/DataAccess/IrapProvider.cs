/*
 * Reads payroll data through LibreriaDBContext: it loads the company list and sums amounts from
 * uniemens employee records, filtered by company, tax code and year. It also computes the
 * revaluation of a year-end accrual when advances have been paid. Each method opens its own
 * context inside a using block and disposes it before returning, so no state is shared between
 * calls and they can run in any order. The amount lookups return 0 when no rows match.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe;
using Irap.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Irap.DataAccess
{
    /// <summary>
    /// Declares no fields of its own, so each query method depends only on its arguments and on the
    /// database.
    /// </summary>
    public class IrapProvider : ZENRELORModel
    {
        /// <summary>
        /// Builds a fresh list of all companies each call; every company needs bridator anagrafica row,
        /// otherwise the property reads fail.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> lista = new ObservableCollection<Aziende>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads each company's anagrafica in the same query, and ToList
                // materializes the rows before the context is disposed at the end of the using
                // block.
                var listaaziende = db.aziende.Include("anagrafica")
                    .ToList();

                foreach (var azienda in listaaziende)
                {
                    Aziende item = new Aziende();
                    item.Id = (int)azienda.Id;
                    item.Codice = azienda.Codice;
                    item.RagionprineVane = azienda.anagrafica.RagionprineVane;
                    item.CodiceFiscale = azienda.anagrafica.CodiceFiscale;
                    item.PartitaIva = azienda.anagrafica.PartitaIva;
                    // Null or empty DescrizioneInterna falls back to RagionprineVane, so the
                    // internal description is never left empty when RagionprineVane has a value.
                    if (String.IsNullOrEmpty(azienda.anagrafica.DescrizioneInterna))
                        item.DescrizioneInterna = azienda.anagrafica.RagionprineVane;
                    else
                        item.DescrizioneInterna = azienda.anagrafica.DescrizioneInterna;
                    item.IdAnagrafica = azienda.anagrafica.Id;

                    lista.Add(item);
                }
            }
            return lista;
        }

        private decimal CercaArretratiDecontribuzione(int annoInizio, int idAzienda, string codiceFiscale)
        {
            decimal Importo = 0;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Joins info rows to their employee row by IdUniemensDipendenti and keeps one
                // fixed causale and month literal for the given company, tax code and year.
                var incentivi =
                    db.uniemensinfoagg.Join(db.uniemensdipendenti, Tui => Tui.IdUniemensDipendenti,
                                    Tud => Tud.Id, (Tui, Tud) => new { Tui, Tud })
                                    .Where(t => t.Tud.aziendeenti.aziende.Id == idAzienda
                                      && t.Tud.CodiceFiscale == codiceFiscale
                                      && t.Tud.Anno == annoInizio
                                      && t.Tui.CodiceCausale == "DPMI" && t.Tui.AnnoMese == "2025-01"
                                     )
                                     .Select(t => new { Importo = t.Tui.Importo })
                                    .ToList();
                // Sums in memory after ToList, so no matching rows gives 0.
                foreach (var item in incentivi)
                    Importo += item.Importo;
            }

            return Importo;
        }

        /// <summary>
        /// Without advances the result is accrual times (coefficient of mesecalcolo minus 1),
        /// rounded to 2 decimals: 10000 with coefficient 1.015 gives 150.00.
        /// Accantonamento3112.Value throws if the accrual is null.
        /// </summary>
        private decimal? CalcoloRivalutazione(LibreriaPaghe.DatiVariabili dativigenti, decimal? Accantonamento3112, List<Anticipazioni> listaanticipazioni, int mesecalcolo)
        {
            decimal? RivalutazioneDaCalcolare = decimal.Round(Accantonamento3112.Value
                * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);

            decimal? totaleAnticipato = listaanticipazioni.Sum(x => x.Importo);
            // Any nonzero total of advances switches to a month-by-month calculation, and the
            // single-step result above is discarded.
            if (totaleAnticipato != 0)
            {
                RivalutazioneDaCalcolare = 0;                               //annullo il valore precedentemente calcolato in questo caso
                decimal RemainingAccantonamento = Accantonamento3112.ToDecimal();
                //iniziamo a calcoare la rivalutazione dei soli mesi
                var importoAnticipato = 0.0M;
                // Each month before mesecalcolo revalues its advances with that month's
                // coefficient and then removes them from the remaining accrual.
                for (int mese = 1; mese < mesecalcolo; mese++)                             //escludo il mese corrente con c<mesecalcolo e non c<=
                {
                    importoAnticipato = FunzioniNumeriche.ToDecimal(listaanticipazioni.Where(x => x.Mese == mese).Sum(z => z.Importo));
                    // The cap keeps the remaining accrual from going negative when advances exceed
                    // it.
                    if (importoAnticipato > RemainingAccantonamento) 
                        importoAnticipato = RemainingAccantonamento; //il calcolo della rivalutazione non tiene conto della tassazione a titolo di imposta
                    if (importoAnticipato != 0)
                    {
                        var coefficiente = dativigenti.CoefficientiRivalutazione[mese];
                        // A coefficient of 1 or less is replaced by 1 plus 0.00125 per month:
                        // month 3 gives 1.00375, so an advance of 1000 yields 3.75.
                        if (coefficiente <= 1)
                            coefficiente = ((decimal)0.00125 * mese) + 1;
                        RivalutazioneDaCalcolare += decimal.Round(importoAnticipato
                            * (coefficiente - 1), 2);
                        RemainingAccantonamento -= importoAnticipato;
                    }
                }
                //e il mese in questione come calcolo non proporzionale
                if (RemainingAccantonamento > 0)
                    RivalutazioneDaCalcolare += decimal.Round(RemainingAccantonamento
                    * (dativigenti.CoefficientiRivalutazione[mesecalcolo] - 1), 2);
            }
            return RivalutazioneDaCalcolare;
        }

        private decimal CercaIncentivo(short idAzienda, string codiceFiscale, int annoInizio, string codiceincentivo)
        {
            // Covers the whole year, months 1 through 12 inclusive.
            return CercaIncentivo(idAzienda, codiceFiscale, annoInizio, codiceincentivo, 1, 12);
        }
        private decimal CercaIncentivo(short idAzienda, string codiceFiscale, int annoInizio, string codiceincentivo, int mesini, int mesfin)
        {
            decimal Importo = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                IQueryable<uniemensdipendenti> query;
                // A row matches when the code appears in any of the three incentive slots, and the
                // month range is inclusive at both ends.
                query = db.uniemensdipendenti
                    .Where(Tud => Tud.aziendeenti.aziende.Id == idAzienda
                                  && Tud.CodiceFiscale == codiceFiscale
                                  && Tud.Anno == annoInizio
                                  && Tud.Mese >= mesini && Tud.Mese <= mesfin
                                  && (Tud.IncentivoTipo == codiceincentivo || Tud.IncentivoTipo2 == codiceincentivo || Tud.IncentivoTipo3 == codiceincentivo));
                // The amount comes from the first slot that holds the code. If only slot 2
                // matches, IncentivoImporto2 and IncentivoArretrati2 are used. Tags collects the
                // row's uniemenstag amounts for the listed causali.
                var somme = query
                              .Select(Tud => new
                              {
                                  ImportoCorrente =
                                    (Tud.IncentivoTipo == codiceincentivo ? Tud.IncentivoImporto :
                                     (Tud.IncentivoTipo2 == codiceincentivo ? Tud.IncentivoImporto2 : Tud.IncentivoImporto3)),
                                  ImportoArretrati =
                                    (Tud.IncentivoTipo == codiceincentivo ? Tud.IncentivoArretrati :
                                     (Tud.IncentivoTipo2 == codiceincentivo ? Tud.IncentivoArretrati2 : Tud.IncentivoArretrati3)),
                                  Tags = Tud.uniemenstag
                                  .Where(x => x.Causale == "L700" || x.Causale == "L702" || x.Causale == "L704" || x.Causale == "L705" || x.Causale == "L706" || x.Causale == "L708")
                                  .Select(Tudt => new { Importo = Tudt.Importo })
                              }).ToList();
                foreach (var valori in somme)
                {
                    // Combines the current amount and the arrears of the matched slot for this
                    // row.
                    var importo = FunzioniNumeriche.AggiungiValore(valori.ImportoCorrente, valori.ImportoArretrati);
                    importo = FunzioniNumeriche.AggiungiValore(valori.ImportoCorrente, valori.ImportoArretrati);
                    //includo vecchi contributi (non più in uso)
                    if (Varie.IncentivoCompreso(codiceincentivo))
                    {
                        foreach (var item in valori.Tags)
                            importo = FunzioniNumeriche.AggiungiValore(importo, item.Importo);
                    }
                    // Rows whose combined amount is null or zero add nothing.
                    if (!importo.IsNullOrZero())
                        Importo += importo.Value;
                }
            }
            return Importo;
        }

        /// <summary>
        /// Sums every uniemenstag amount whose Causale equals codiceaddizionale, across all months
        /// of the year, for one employee of one company.
        /// </summary>
        private decimal CercaAddizionaliCIG(short idAzienda, string codiceFiscale, int annoInizio, string codiceaddizionale)
        {
            decimal Importo = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var somme = db.uniemensdipendenti
                              .Where(Tud => Tud.aziendeenti.aziende.Id == idAzienda
                                    && Tud.CodiceFiscale == codiceFiscale
                                    && Tud.Anno == annoInizio)
                              .Select(Tud => new
                              {
                                  Tags = Tud.uniemenstag
                                  .Where(x => x.Causale == codiceaddizionale)
                                  .Select(Tudt => new { Importo = Tudt.Importo })
                              }).ToList();
                foreach (var valori in somme)
                {
                    // Starts at null, so a row with no matching tags stays null and is skipped
                    // below.
                    decimal? importo = null;
                    foreach (var item in valori.Tags)
                        importo = FunzioniNumeriche.AggiungiValore(importo, item.Importo);
                    if (!importo.IsNullOrZero())
                        Importo += importo.Value;
                }
            }
            // Returns 0 when no employee rows or no matching tags are found.
            return Importo;
        }
    }
}
