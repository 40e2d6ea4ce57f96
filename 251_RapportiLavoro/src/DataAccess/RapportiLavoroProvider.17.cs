/*
 * Gathers, for one employment relationship and a month range, every INPS amount recorded under a
 * given cause and returns them as rows tagged with the refund code. It reads four sources in turn:
 * the additional-info records, the first and second incentive slots on the monthly employee
 * records, and the tag records. Each match becomes a row carrying the latest variant's id, name
 * and serial number. The rows are gathered in one list and returned sorted by employee, serial
 * number and year-month.
 */
using System;
using System.Linq.Expressions;
using System.Data;
using System.Linq;
using System.Windows;
using RapportiLavoro.DataAccess;
using Libreria.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using RapportiLavoro;



namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {

        internal ObservableCollection<Rapportilavoroinfoagg> RestituzioneINPS(DatiRicalcoloINPS ricalcoloINPS)
        {
            ObservableCollection<Rapportilavoroinfoagg> listaVoci = new ObservableCollection<Rapportilavoroinfoagg>();

            // Zero padding gives fixed-width keys such as "2023-03", so the string comparisons on
            // AnnoMese below follow chronological order.
            string meseda = ricalcoloINPS.AnnoDa.ToString("0000") + "-" + ricalcoloINPS.MeseDa.ToString("00");
            string mesea = ricalcoloINPS.AnnoA.ToString("0000") + "-" + ricalcoloINPS.MeseA.ToString("00");
            // Numeric form of the same bounds, for example 2023 and 3 giving 202303, used by the
            // in-memory filters on the monthly records.
            int mesedan = ricalcoloINPS.AnnoDa * 100 + ricalcoloINPS.MeseDa;
            int mesean = ricalcoloINPS.AnnoA * 100 + ricalcoloINPS.MeseA;

            // Every query is materialized inside this block (FirstOrDefault, ToList), so the loops
            // read no data from the context after it is disposed.
            using (var db = new LibreriaDBContext())
            {
                // trovare i dati del dipendente relativi alla variante corrente
                var dipendente = db.rapportilavorovarianti.OrderByDescending(x => x.Decorrenza).Where(Trapp => Trapp.IdRapportoLavoro == ricalcoloINPS.IdRapportoCorrente)
                    .Select(Trapp => new
                    {
                        id = Trapp.Id,
                        matricola = Trapp.rapportilavoro.ProgressivoAssunzione,
                        nome = Trapp.rapportilavoro.anagrafica.RagionprineVane,
                        idanagrafica = Trapp.rapportilavoro.anagrafica.Id,
                        CodiceFiscale = Trapp.rapportilavoro.anagrafica.CodiceFiscale,
                    }).FirstOrDefault();

                // cerco tutti gli importi nelle voci aggiuntive
                var InfoAgg = db.uniemensinfoagg.Where(Tinfo => Tinfo.uniemensdipendenti.aziendeenti.IdAziende == ricalcoloINPS.IdAziendaCorrente && Tinfo.uniemensdipendenti.CodiceFiscale == dipendente.CodiceFiscale
                                 && string.Compare(Tinfo.AnnoMese, meseda) >= 0 && string.Compare(Tinfo.AnnoMese, mesea) <= 0 && Tinfo.CodiceCausale == ricalcoloINPS.Causale)
                               .Select(Tinfo => new
                               {
                                   annomese = Tinfo.AnnoMese,
                                   imponibile = Tinfo.Identificativo,
                                   importo = Tinfo.Importo,
                               }).ToList();
                // Source one: additional-info records whose text year-month falls within the
                // bounds and whose cause code matches.
                foreach (var item in InfoAgg)
                {
                    Rapportilavoroinfoagg riga = new Rapportilavoroinfoagg();

                    riga.IdRapportiLavoroVarianti = dipendente.id;
                    riga.Causale = ricalcoloINPS.CodiceRestituzione;
                    // Turns the "yyyy-MM" text into the integer form, for example "2023-03"
                    // becoming "2023" plus "03", giving 202303.
                    riga.AnnoMese = Convert.ToInt32(item.annomese.Substring(0, 4) + item.annomese.Substring(5, 2));
                    riga.Imponibile = 0;
                    riga.Dipendente = dipendente.nome;
                    riga.Matricola = dipendente.matricola;
                    // Identificativo is read as the taxable amount. Empty or "N" leaves it at 0,
                    // and any other value must be a numeric string, because Convert.ToInt32 throws
                    // on other text.
                    if (!string.IsNullOrEmpty(item.imponibile) && item.imponibile != "N")
                        riga.Imponibile = Convert.ToInt32(item.imponibile);
                    riga.Importo = item.importo;

                    listaVoci.Add(riga);
                }

                // Source two: the first incentive slot on the monthly employee records. The
                // year-month filter runs in memory after ToList, so all months for this employee
                // and cause are loaded first.
                var lista1 = db.uniemensdipendenti.Where(Tuni => Tuni.aziendeenti.IdAziende == ricalcoloINPS.IdAziendaCorrente && Tuni.CodiceFiscale == dipendente.CodiceFiscale && Tuni.IncentivoTipo == ricalcoloINPS.Causale)
                              .Select(Tuni => new
                              {
                                  annomese = (Tuni.Anno * 100) + Tuni.Mese,
                                  importo = Tuni.IncentivoImporto
                              }).ToList().Where(x => x.annomese >= mesedan && x.annomese <= mesean);
                foreach (var item in lista1)
                {
                    Rapportilavoroinfoagg riga = new Rapportilavoroinfoagg();
                    riga.IdRapportiLavoroVarianti = dipendente.id;
                    riga.Causale = ricalcoloINPS.CodiceRestituzione;
                    riga.AnnoMese = item.annomese;
                    riga.Dipendente = dipendente.nome;
                    riga.Matricola = dipendente.matricola;
                    // Value reads the nullable incentive amount, so every matching record must
                    // carry one.
                    riga.Importo = item.importo.Value;

                    listaVoci.Add(riga);
                }

                // Source three: the same monthly records, matched on the second incentive slot and
                // taking its amount.
                var lista2 = db.uniemensdipendenti.Where(Tuni => Tuni.aziendeenti.IdAziende == ricalcoloINPS.IdAziendaCorrente && Tuni.CodiceFiscale == dipendente.CodiceFiscale && Tuni.IncentivoTipo2 == ricalcoloINPS.Causale)
                              .Select(Tuni => new
                              {
                                  annomese = (Tuni.Anno * 100) + Tuni.Mese,
                                  importo = Tuni.IncentivoImporto2
                              }).ToList().Where(x => x.annomese >= mesedan && x.annomese <= mesean);
                foreach (var item in lista2)
                {
                    Rapportilavoroinfoagg riga = new Rapportilavoroinfoagg();
                    riga.IdRapportiLavoroVarianti = dipendente.id;
                    riga.Causale = ricalcoloINPS.CodiceRestituzione;
                    riga.AnnoMese = item.annomese;
                    riga.Dipendente = dipendente.nome;
                    riga.Matricola = dipendente.matricola;
                    riga.Importo = item.importo.Value;

                    listaVoci.Add(riga);
                }

                // Source four: tag records under the monthly employee record. annomese on datorest
                // is only read after ToList, so this filter also runs in memory.
                var lista3 = db.uniemenstag.Where(Ttag => Ttag.uniemensdipendenti.aziendeenti.IdAziende == ricalcoloINPS.IdAziendaCorrente && Ttag.uniemensdipendenti.CodiceFiscale == dipendente.CodiceFiscale && Ttag.Causale == ricalcoloINPS.Causale)
                              .Select(Ttag => new datorest
                              {
                                  anno = Ttag.uniemensdipendenti.Anno,
                                  mese = Ttag.uniemensdipendenti.Mese,
                                  importo = Ttag.Importo
                              }).ToList().Where(x => (x.annomese >= mesedan && x.annomese <= mesean));
                // Like the additional-info rows, these rows set the taxable amount to 0
                // explicitly.
                foreach (var item in lista3)
                {
                    Rapportilavoroinfoagg riga = new Rapportilavoroinfoagg();
                    riga.IdRapportiLavoroVarianti = dipendente.id;
                    riga.Causale = ricalcoloINPS.CodiceRestituzione;
                    riga.AnnoMese = item.annomese;
                    riga.Imponibile = 0;
                    riga.Dipendente = dipendente.nome;
                    riga.Matricola = dipendente.matricola;
                    riga.Importo = item.importo.Value;

                    listaVoci.Add(riga);
                }
            }

            // The sorted copy is the result and listaVoci only gathers rows. Sorting by AnnoMese
            // puts rows from different sources in date order for each employee.
            ObservableCollection<Rapportilavoroinfoagg> voci = new ObservableCollection<Rapportilavoroinfoagg>(listaVoci.OrderBy(o => o.Dipendente).ThenBy(o => o.Matricola).ThenBy(o => o.AnnoMese));
            return voci;
        }
    }
}
