/*
 * Loads one company's employment relationships together with each person's registry data, narrows
 * them by activity, by status or by an in-force date, and groups them into Dipendente objects.
 * Rows are read once into memory and all filters then run there. The shared field listaDipendenti
 * is rebuilt on every call and serves as the grouping lookup, while callers receive a separately
 * sorted copy.
 */
using GestioneAnagrafica.Model;

using Libreria.DataContext;
using Libreria.Model;

using Microsoft.EntityFrameworkCore;

using RapportiLavoro.Model;

using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {



        /// <summary>
        /// Builds the employee list for one company, each employee carrying every matching
        /// employment relationship; the result is a new collection sorted by RagionprineVane,
        /// separate from listaDipendenti.
        /// </summary>
        public ObservableCollection<Dipendente> CaricaDati(short idazienda, DateTime? inforzaalladatafiltro, string statofiltro, AziendaAttivita AttivitaAziendaleCorrente, DateTime finemese)
        {

            // Used only as a null test: a null activity disables the activity filter, and the
            // filter itself compares against AttivitaAziendaleCorrente.Id.
            int? codiceattivita = AttivitaAziendaleCorrente?.Id  ;

            // Results accumulate into this shared field, so it is emptied first; otherwise a
            // second call would add each relationship again to employees already present.
            listaDipendenti.Clear();

            // Everything needed is pulled into memory with ToList inside this block, so nothing
            // below depends on the context after it is disposed.
            using (var DNROC = new LibreriaDBContext())
            {

                // The newest hire date comes first, so each employee's relationships are later
                // added newest first. Each variant's activity Codice is looked up by
                // IdAziendeAttivita; with no matching activity, FirstOrDefault yields the type's
                // default.
                var Dati = DNROC.rapportilavoro.Where(x => x.IdAzienda == idazienda)
                    .Join(DNROC.anagrafica, rapportilavoro => rapportilavoro.IdAnagrafica, anagrafica => anagrafica.Id, (rapportilavoro, anagrafica) => new { rapportilavoro, anagrafica })
                    .OrderByDescending(x => x.rapportilavoro.DataAssunzione)
                    .Select(dati => new
                    {
                        DataAssunzione = dati.rapportilavoro.DataAssunzione,
                        Stato = dati.rapportilavoro.Stato,
                        DataLicenziamento = dati.rapportilavoro.DataLicenziamento,
                        DataAnzianita = dati.rapportilavoro.DataAnzianita,
                        ProgressivoAssunzione = dati.rapportilavoro.ProgressivoAssunzione,
                        Id = dati.rapportilavoro.Id,
                        IdentificativoPresenze = dati.rapportilavoro.IdentificativoPresenze,
                        anagrafica = new { Id = dati.anagrafica.Id, RagionprineVane = dati.anagrafica.RagionprineVane, CodiceFiscale = dati.anagrafica.CodiceFiscale, DataNascita = dati.anagrafica.DataNascita },
                        varianti = dati.rapportilavoro.rapportilavorovarianti.Select(rapportilavorovarianti => new { IdAziendeAttivita = rapportilavorovarianti.IdAziendeAttivita,codiceattivita= DNROC.aziendeattivita.Where(aziendeattivita=> aziendeattivita.Id == rapportilavorovarianti.IdAziendeAttivita).Select(aziendeattivita=> aziendeattivita.Codice).FirstOrDefault() , DataFine = rapportilavorovarianti.DataFine, Decorrenza = rapportilavorovarianti.Decorrenza }).ToList()
                    }).ToList();



                
                    if (codiceattivita != null)
                    {

                        // A relationship is kept when at least one of bridator variants points to the
                        // current activity and is still open after finemese; Distinct collapses
                        // relationships matched by several such variants.
                        Dati = Dati.SelectMany(dati => dati.varianti, (dati, varianti) => new { dati, varianti })
                             .Where(e => e.varianti.IdAziendeAttivita == AttivitaAziendaleCorrente.Id && (e.varianti.DataFine == null || e.varianti.DataFine > finemese))
                             .Select(e => e.dati).Distinct().ToList();

                    }

                

                // A given date takes precedence, and statofiltro is then ignored entirely.
                if (inforzaalladatafiltro == null)
                {

                    // A null status keeps every relationship.
                    if (statofiltro != null)
                        Dati = Dati.Where(dati => dati.Stato == statofiltro)

                                .ToList();
                }
                else
                {
                    // Both ends are inclusive: a relationship hired 2020-01-01 and dismissed
                    // 2023-06-30 is kept for the date 2023-06-30 but dropped for 2023-07-01; an
                    // empty DataLicenziamento means still employed.
                    Dati = Dati.Where(dati => dati.DataAssunzione <= inforzaalladatafiltro && (dati.DataLicenziamento == null || dati.DataLicenziamento >= inforzaalladatafiltro))
                                .ToList();

                }


                // Tooltip codes come only from variants with no DataFine. This differs from the
                // activity filter, which also accepts variants ending after finemese.
                foreach (var item in Dati.Select(dati => new
                {
                    IdAnagrafica = dati.anagrafica.Id,
                    RagionprineVane = dati.anagrafica.RagionprineVane,
                    CodiceFiscale = dati.anagrafica.CodiceFiscale,
                    DataAnzianita = dati.DataAnzianita,
                    ProgressivoAssunzione = dati.ProgressivoAssunzione,
                    DataAssunzione = dati.DataAssunzione,
                    DataLicenziamento = dati.DataLicenziamento,
                    DataNascita = dati.anagrafica.DataNascita,
                    Id = dati.Id,
                    Stato = dati.Stato,
                    IdentificativoPresenze = dati.IdentificativoPresenze,
                    codiciattivita = dati.varianti.Where(x => x.DataFine == null).Select(x => x.codiceattivita)

                }))
                {

                    // Relationships are grouped by the registry Id through a linear search of the
                    // list built so far.
                    var dipendente = listaDipendenti.FirstOrDefault(x => x.DatiAnagrafici.Id == item.IdAnagrafica);

                    // The first relationship seen for a person creates the employee, copying the
                    // registry fields once.
                    if (dipendente == null)
                    {
                        dipendente = new Dipendente();
                        dipendente.RapportiLavoro = new ObservableCollection<Rapportilavoro>();
                        dipendente.DatiAnagrafici = new Anagrafica();
                        dipendente.DatiAnagrafici.Id = item.IdAnagrafica;
                        dipendente.DatiAnagrafici.RagionprineVane = item.RagionprineVane;
                        dipendente.DatiAnagrafici.CodiceFiscale = item.CodiceFiscale;
                        dipendente.DatiAnagrafici.DataNascita = item.DataNascita;

                        listaDipendenti.Add(dipendente);
                    }


                    // A fresh object built from the projected values, not an entity loaded by the
                    // context.
                    Rapportilavoro RapportoLavoro = new Rapportilavoro();
                    RapportoLavoro.DataAnzianita = item.DataAnzianita;
                    RapportoLavoro.ProgressivoAssunzione = item.ProgressivoAssunzione;
                    RapportoLavoro.DataAssunzione = item.DataAssunzione;
                    RapportoLavoro.DataLicenziamento = item.DataLicenziamento;
                    RapportoLavoro.Id = item.Id;
                    RapportoLavoro.Stato = item.Stato;
                    RapportoLavoro.IdAzienda = idazienda;
                    RapportoLavoro.IdentificativoPresenze = item.IdentificativoPresenze;
                    // Codes are appended in ascending order, each followed by a space, so the text
                    // ends with a trailing space. With no open variants, only this prefix remains.
                    RapportoLavoro.TestoTooltip = "Attività operative : ";

                    foreach (var cod in item.codiciattivita.OrderBy(x => x))
                    {
                        RapportoLavoro.TestoTooltip += cod.ToString() + " ";
                    }



                    // Within an employee, the order follows the descending hire date of the query.
                    dipendente.RapportiLavoro.Add(RapportoLavoro);



                }


            }

            // OrderBy is stable, so employees with equal names keep their first-seen order.
            // listaDipendenti itself stays in insertion order.
            ObservableCollection<Dipendente> listaDipendentiOrdinata = new ObservableCollection<Dipendente>(listaDipendenti.OrderBy(x => x.DatiAnagrafici.RagionprineVane));


            return listaDipendentiOrdinata;
        }










    }
}
