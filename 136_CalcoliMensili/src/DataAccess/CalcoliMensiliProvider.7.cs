using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.DataGrid;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace CalcoliMensili.DataAccess
{
    /// <summary>
    /// Classe provider per accedere al database nello spazio dei nomi comune
    /// </summary>
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// Builds or adds to the monthly Enpals declaration for one payslip, made up of an employee
        /// header and detail rows. It returns without doing anything when the payslip does not
        /// exist.
        /// </summary>
        internal void DatiUniemensEnpals(Aziendeenti enteenpals, Cedolinienti cedoente, int idcedolino, int AnnoCorrente, int MeseCorrente)
        {
            int azu = 100; using (LibreriaDBContext dBContext = new())
            {
                Libreria.Model.cedolini cedo = dBContext.cedolini.FirstOrDefault(x => x.Id == idcedolino); if (cedo == null) return; string codicefiscaledipendente = cedo.rapportilavorovarianti.rapportilavoro.anagrafica.CodiceFiscale; int idazienda = cedo.rapportilavorovarianti.rapportilavoro.IdAzienda;
                // There is one header for each company, employee, year and month. An existing
                // header is reused, so running this again adds detail rows under the same header.
                uniemensenpals testata = dBContext.uniemensenpals.FirstOrDefault(x => x.IdAzienda == idazienda && x.CodiceFiscale == codicefiscaledipendente && x.Anno == AnnoCorrente && x.Mese == MeseCorrente);
                if (testata == null)
                {
                    testata = new uniemensenpals(); testata.IdAzienda = (short)idazienda; testata.IdAziendaEnti = enteenpals.Id; testata.CodiceFiscale = codicefiscaledipendente; testata.Anno = (short)AnnoCorrente; testata.Mese = (byte)MeseCorrente;
                    // The province of the workplace comes from the municipality of the site when
                    // there is one, and otherwise from the company's registered municipality.
                    if (cedo.rapportilavorovarianti.aziendeattivita.aziendesedi != null || cedo.rapportilavorovarianti.aziendeattivita.aziende.anagrafica.ComuneLegale != null) testata.ProvinciaLuogoLavoro = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == (cedo.rapportilavorovarianti.aziendeattivita.aziendesedi != null ? cedo.rapportilavorovarianti.aziendeattivita.aziendesedi.anagrafica.ComuneLegale : cedo.rapportilavorovarianti.aziendeattivita.aziende.anagrafica.ComuneLegale)).CodiceAuto;
                    dBContext.Add(testata);
                }
                string mat = string.Empty; string ente = string.Empty;
                DateTime decorrenza, fine;
                // The company's Enpals number is split into a 6-character registration number and
                // a 3-character office code.
                if (!string.IsNullOrEmpty(enteenpals.Matricola)) { mat = enteenpals.Matricola.Substring(0, 6); ente = enteenpals.Matricola.Substring(6, 3); }
                // A dismissal that falls in the declared month also closes the variant on that
                // date. This change is made to the tracked entity, so it is saved along with the
                // declaration.
                if (cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.HasValue && cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Month == MeseCorrente && cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Year == AnnoCorrente) cedo.rapportilavorovarianti.DataFine = cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento;
                // The period runs from the start to the end of the month unless the variant begins
                // or ends inside it. For example, a variant ending on 18 March gives a period
                // ending on the 18th.
                if (cedo.rapportilavorovarianti.DataFine.HasValue && cedo.rapportilavorovarianti.DataFine.Value.Month == MeseCorrente && cedo.rapportilavorovarianti.DataFine.Value.Year == AnnoCorrente) fine = cedo.rapportilavorovarianti.DataFine.Value; else fine = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
                if (cedo.rapportilavorovarianti.Decorrenza.Month == MeseCorrente && cedo.rapportilavorovarianti.Decorrenza.Year == AnnoCorrente) decorrenza = cedo.rapportilavorovarianti.Decorrenza; else decorrenza = new DateTime(AnnoCorrente, MeseCorrente, 1);
                // For grouped payslips the period is widened to take in the first and last
                // attendance dates recorded on this payslip.
                if (cedo.rapportilavorovarianti.aziendeattivita.swRaggruppamentoCedolini == true)
                {
                    IQueryable<Libreria.Model.presenze> listaPresenze = dBContext.presenze.Where(z => z.IdCedolini == idcedolino);
                    if (listaPresenze.Count() > 0)
                    {
                        if (listaPresenze.OrderBy(z => z.Data).FirstOrDefault().Data < decorrenza) decorrenza = listaPresenze.OrderBy(z => z.Data).FirstOrDefault().Data;
                        if (listaPresenze.OrderByDescending(z => z.Data).FirstOrDefault().Data > fine) fine = listaPresenze.OrderByDescending(z => z.Data).FirstOrDefault().Data;
                    }
                }
                // The relationship type starts at "2" and each later test overrides the earlier
                // ones. The order sets the priority: a planned end date or a UniLav type A.02.00
                // or A.02.01 gives "1", a company with pay type "P" gives "3", and a qualification
                // starting with "AC" or "AU" gives "4" or "5", in that rising order.
                string tipoRapporto = "2"; if (!FunzioniNumeriche.IsNullOrZero(cedo.rapportilavorovarianti.rapportilavoro.DataTerminePrevista)) tipoRapporto = "1"; if (cedo.rapportilavorovarianti.TipologiaUnilav == "A.02.00") tipoRapporto = "1"; if (cedo.rapportilavorovarianti.TipologiaUnilav == "A.02.01") tipoRapporto = "1"; if (cedo.rapportilavorovarianti.aziendeattivita.TipoPaghe == "P") tipoRapporto = "3"; if (cedo.rapportilavorovarianti.qualifiche.Codice.StartsWith("AC")) tipoRapporto = "4"; if (cedo.rapportilavorovarianti.qualifiche.Codice.StartsWith("AU")) tipoRapporto = "5"; string codiceqlf = cedo.rapportilavorovarianti.qualifiche.CodiceEnpals; string textOreSettimanali = "RN";
                int numgiorni = 0; decimal totGioOreSettimanali = 0;
                if (cedo.rapportilavorovarianti.TipoOrarioSettimanale == "A")
                {
                    // Each weekday with hours above zero counts as one working day and adds bridator
                    // hours to the weekly total. When no day has hours, the pay code is left
                    // empty.
                    if (cedo.rapportilavorovarianti.OreLunedi != null && cedo.rapportilavorovarianti.OreLunedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreLunedi); }
                    if (cedo.rapportilavorovarianti.OreMartedi != null && cedo.rapportilavorovarianti.OreMartedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreMartedi); }
                    if (cedo.rapportilavorovarianti.OreMercoledi != null && cedo.rapportilavorovarianti.OreMercoledi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreMercoledi); }
                    if (cedo.rapportilavorovarianti.OreGiovedi != null && cedo.rapportilavorovarianti.OreGiovedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreGiovedi); }
                    if (cedo.rapportilavorovarianti.OreVenerdi != null && cedo.rapportilavorovarianti.OreVenerdi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreVenerdi); }
                    if (cedo.rapportilavorovarianti.OreSabato != null && cedo.rapportilavorovarianti.OreSabato > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreSabato); }
                    if (cedo.rapportilavorovarianti.OreDomenica != null && cedo.rapportilavorovarianti.OreDomenica > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreDomenica); }
                    if (numgiorni == 0) textOreSettimanali = string.Empty;
                }
                else { numgiorni = Convert.ToInt16(cedo.rapportilavorovarianti.TipoOrarioSettimanale); if (cedo.rapportilavorovarianti.OrePartTime != null) totGioOreSettimanali = cedo.rapportilavorovarianti.OrePartTime.Value; }
                // For part-time (percentage not equal to 100) the pay code becomes "P" followed by
                // the whole daily hours. For example, 30 weekly hours over 5 days gives "P6". Paid
                // days are truncated to whole days. The fund code is the last three characters of
                // CodiceEnte, and a shorter code leaves it empty.
                if (cedo.PercentualePartTime != azu) { if (numgiorni == 1) textOreSettimanali = $"P{Math.Truncate(totGioOreSettimanali)}"; else textOreSettimanali = $"P{Math.Truncate(totGioOreSettimanali / numgiorni)}"; } decimal giorni = 0; if (cedo.GiorniRetribuiti != null) giorni = (short)Math.Truncate(FunzioniNumeriche.ToDecimal(cedo.GiorniRetribuiti)); else giorni = 0; string codicecasse = string.Empty; if (!string.IsNullOrEmpty(cedo.rapportilavorovarianti.CodiceEnte)) { try { codicecasse = cedo.rapportilavorovarianti.CodiceEnte.Substring(cedo.rapportilavorovarianti.CodiceEnte.Length - 3); } catch (Exception) { codicecasse = string.Empty; } }
                string codagevolazione = string.Empty;
                decimal agevolazione = 0;
                if (FunzioniNumeriche.ToDecimal(cedoente.Agevolazione1) + FunzioniNumeriche.ToDecimal(cedoente.Agevolazione2) > 0) { codagevolazione = cedo.rapportilavorovarianti.qualifiche.CodiceAgevolazioneEnpals; agevolazione = FunzioniNumeriche.ToDecimal(cedoente.Agevolazione1) + FunzioniNumeriche.ToDecimal(cedoente.Agevolazione2); }
                decimal totalenon = FunzioniNumeriche.ToDecimal(cedoente.Imponibile1) + FunzioniNumeriche.ToDecimal(cedoente.Imponibile2) + FunzioniNumeriche.ToDecimal(cedoente.Imponibile3);
                decimal ctra1 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda1) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente1); decimal ctra2 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda2) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente2); decimal ctra3 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda3) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente3);
                ObservableCollection<vocipaga> listaVoci = new(cedo.cedolinicorpo.Where(x => x.vocipaga != null).Select(x => x.vocipaga));
                // When every pay item has the same Enpals pay type (a null type counts as one
                // value), a single detail row carries the whole payslip. Otherwise one row is
                // built for each distinct pay type, from the items flagged as Imponibile3 that
                // have an amount.
                if (listaVoci.Select(x => x.TipoRetribuzioneEnpals).Distinct().Count() == 1)
                {
                    // On a payslip other than type "O" with zero paid days, the item's own pay
                    // type replaces the weekly-hours code.
                    uniemensenpalsdettaglio dettaglio = new(); dettaglio.CodiceAgevolazione = codagevolazione; dettaglio.CodiceQualifica = codicecasse; dettaglio.CodiceRetribuzione = textOreSettimanali; if (cedo.cedolinitipi.Tipo != "O" && giorni == 0 && !string.IsNullOrEmpty(listaVoci.FirstOrDefault().TipoRetribuzioneEnpals)) dettaglio.CodiceRetribuzione = listaVoci.FirstOrDefault().TipoRetribuzioneEnpals; dettaglio.CodiceAliquota = codiceqlf; dettaglio.PeriodoDal = decorrenza; dettaglio.PeriodoAl = fine; dettaglio.TipoRapporto = tipoRapporto; if (cedo.cedolinipiede.First().TrattenutaPensionati != null) dettaglio.TrattenutaPensione = cedo.cedolinipiede.First().TrattenutaPensionati; dettaglio.ImportoRetribuzione = totalenon; dettaglio.ImportoAgevolato = agevolazione; dettaglio.ContributoNormale = ctra1; dettaglio.ContributoAggiuntivo = ctra2; dettaglio.ContributoSolidarieta = ctra3; dettaglio.NumeroGiorniLavorati = (short)giorni; if (dettaglio.ImportoRetribuzione > 0) testata.uniemensenpalsdettaglio.Add(dettaglio);
                }
                else
                {
                    foreach (Libreria.Model.cedolinicorpo voce in cedo.cedolinicorpo.Where(x => x.vocipaga.swImponibile3 == true && x.Prodotto != null))
                    {
                        string tiporetvoce = textOreSettimanali; if (string.IsNullOrEmpty(voce.vocipaga.TipoRetribuzioneEnpals)) tiporetvoce = textOreSettimanali; else tiporetvoce = voce.vocipaga.TipoRetribuzioneEnpals;
                        // Items with the same pay type add into one detail row. The lookup runs on
                        // the header's collection, so rows added earlier in this same loop are
                        // found before they are saved.
                        uniemensenpalsdettaglio dettaglio = testata.uniemensenpalsdettaglio.FirstOrDefault(x => x.IdTestata == testata.Id && x.CodiceRetribuzione == tiporetvoce);
                        if (dettaglio == null)
                        {
                            dettaglio = new(); dettaglio.CodiceAgevolazione = codagevolazione; dettaglio.CodiceQualifica = codicecasse; dettaglio.CodiceRetribuzione = tiporetvoce; dettaglio.CodiceAliquota = codiceqlf;
                            switch (voce.Moltiplicatore == null)
                            {
                                case true:
                                    dettaglio.NumeroGiorniLavorati = (short)giorni;
                                    break;
                                case false:
                                    switch (voce.vocipaga.Tipo)
                                    {
                                        case "G":
                                            dettaglio.NumeroGiorniLavorati = (short)voce.Moltiplicatore; break;
                                        case "I":
                                        case "M":
                                        case "D":
                                            dettaglio.NumeroGiorniLavorati = (short)giorni; break;
                                        case "H":
                                            decimal ore = 0;
                                            if (textOreSettimanali.First() == 'P')
                                            {
                                                // Only the first digit after "P" is read as the
                                                // daily hours, so "P6" gives 6 and "P12" gives 1.
                                                ore = Convert.ToInt16(textOreSettimanali.Substring(1, 1));
                                            }
                                            else
                                            {
                                                if (totGioOreSettimanali == 0)
                                                {
                                                    // With no hours per weekday the code falls back to
                                                    // the weekly hours on the variant, and to 40 when
                                                    // those are empty or zero.
                                                    if (cedo.rapportilavorovarianti.OreSettimanali == null || cedo.rapportilavorovarianti.OreSettimanali == 0) totGioOreSettimanali = 40; else totGioOreSettimanali = cedo.rapportilavorovarianti.OreSettimanali.Value;
                                                }

                                                ore = totGioOreSettimanali / numgiorni;
                                            }

                                            // Days for an hourly item are the item's hours divided
                                            // by the daily hours, truncated. For example, 36 hours
                                            // at 6 hours a day gives 6 days. When the daily hours
                                            // are zero the row keeps bridator default day count.
                                            if (ore != 0) dettaglio.NumeroGiorniLavorati = (short)Math.Truncate(voce.Moltiplicatore.Value / ore);
                                            break;
                                    }

                                    break;
                            }

                            dettaglio.PeriodoDal = decorrenza;
                            dettaglio.PeriodoAl = fine;
                            dettaglio.TipoRapporto = tipoRapporto;
                            // The pensioner deduction goes only on rows whose pay type falls back
                            // to the weekly-hours code.
                            if (string.IsNullOrEmpty(voce.vocipaga.TipoRetribuzioneEnpals)) if (cedo.cedolinipiede.First().TrattenutaPensionati != null) dettaglio.TrattenutaPensione = cedo.cedolinipiede.First().TrattenutaPensionati;
                        }

                        // Spreads the payslip totals over the pay items in proportion to each
                        // item's amount. The share is Prodotto divided by the total taxable pay,
                        // so an item of 300 out of a total of 1200 gets 0.25 of each contribution
                        // and of the relief. The taxable part is truncated to whole units and the
                        // contributions are not.
                        decimal ceffetvtotnosenzacas = voce.Prodotto.Value / totalenon; dettaglio.ImportoRetribuzione = Math.Truncate(FunzioniNumeriche.AggiungiValore(dettaglio.ImportoRetribuzione, totalenon * ceffetvtotnosenzacas).Value); if (ctra1 != 0) dettaglio.ContributoNormale = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoNormale, ctra1 * ceffetvtotnosenzacas).Value; if (ctra2 != 0) dettaglio.ContributoAggiuntivo = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoAggiuntivo, ctra2 * ceffetvtotnosenzacas).Value; if (ctra3 != 0) dettaglio.ContributoSolidarieta = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoSolidarieta, ctra3 * ceffetvtotnosenzacas).Value; if (agevolazione != 0) dettaglio.ImportoAgevolato = FunzioniNumeriche.AggiungiValore(dettaglio.ImportoAgevolato, agevolazione * ceffetvtotnosenzacas).Value; if (dettaglio.ImportoRetribuzione > 0) testata.uniemensenpalsdettaglio.Add(dettaglio);
                    }
                }

                // The save runs only when the header has at least one detail row, because rows
                // with zero or negative taxable pay are never added.
                if (testata.uniemensenpalsdettaglio != null && testata.uniemensenpalsdettaglio.Count > 0) GestioneDB.Salvadati(dBContext);
            }
        }

        /// <summary>
        /// Returns the company's yearly substitute tax, or 0 when there is no yearly record or the
        /// value is empty or zero.
        /// </summary>
        internal decimal PrendiPF30Annuale(int idazienda, int anno)
        {
            decimal pf30 = 0; using (LibreriaDBContext dBContext = new())
            {
                aziendedatiannuali dati = dBContext.aziendedatiannuali.Where(x => x.IdAzienda == idazienda && x.Anno == anno).FirstOrDefault();
                if (dati != null && !FunzioniNumeriche.IsNullOrZero(dati.ImpostaSostitutivaTesoreria)) pf30 = dati.ImpostaSostitutivaTesoreria.Value;
            }

            return pf30;
        }

        /// <summary>
        /// Metodo per caricare le aziende
        /// </summary>
        /// <param name="codicestudio">
        /// Valido: int -> codice studio dell'utente caricato
        /// </param>
        public ObservableCollection<Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<Aziende> lista = new();
            using (LibreriaDBContext dBContext = new())
            {
                // Loads the firm together with bridator companies and their personal data, so the loop
                // reads them without further queries.
                studio studioprov = dBContext.studio.Include("aziende").Include("aziende.anagrafica").FirstOrDefault(x => x.Id == codicestudio);
                foreach (aziende item in studioprov.aziende)
                {
                    lista.Add(new Aziende() { Id = (int)item.Id, Codice = item.Codice, RagionprineVane = item.anagrafica.RagionprineVane, IdStudio = item.Studio });
                }
            }

            return lista;
        }

        internal ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Studio> lista = new();
            lista.Clear();
            using (LibreriaDBContext dBContext = new())
            {
                foreach (studio ts in dBContext.studio.Include("anagrafica"))
                {
                    Studio myStudio = new();
                    GestioneDB.CopiaProprieta(ts, myStudio);
                    myStudio.RagionprineVane = ts.anagrafica.RagionprineVane;
                    myStudio.CodiceFiscale = ts.anagrafica.CodiceFiscale;
                    myStudio.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(ts.IdAnagrafica);
                    lista.Add(myStudio);
                }
            }

            return lista;
        }

        /// <summary>
        /// Metodo per caricare le aziende
        /// </summary>
        /// <param name="id">
        /// Valido: int -> chiave primaria della tabella aziende
        /// </param>
        public Aziende CaricaAzienda(int id)
        {
            Aziende myaz = new(); using (LibreriaDBContext dBContext = new())
            {
                // A missing company returns an empty Aziende rather than null.
                aziende ts = dBContext.aziende.FirstOrDefault(x => x.Id == id); if (ts != null) myaz = PrendiDatiAzienda(ts.Id);
            }

            return myaz;
        }
    }
}
