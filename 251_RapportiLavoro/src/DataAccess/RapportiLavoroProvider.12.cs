/*
 * Builds the printable list of employees whose employment relationship overlaps a date range for
 * one company, and returns it sorted for a report. A single LINQ query joins each relationship to
 * its person and to its variants with their qualification and level. The results are materialised.
 * For each relationship one current variant is then picked, filtered, and flattened into a
 * DatoAssunti row.
 */
using Libreria;
using LibreriaFormulario;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Internal;
using RapportiLavoro.Model;
using RapportiLavoro.Modules;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaPDF.Model;
using Libreria.Paghe;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// The filter on activity is skipped when FiltroAttivita is null. TipoOrdinamento selects
        /// the sort key: "A" sorts by name, "D" by hiring date and "P" by hiring progressive.
        /// swDecrescenteElenchi reverses that order.
        /// </summary>
        internal ObservableCollection<DatoAssunti> GetDatiStampaAssunti(int idazienda, DateTime inforzadalladata, DateTime inforzaalladata, AziendaAttivita FiltroAttivita, string TipoOrdinamento, bool swDecrescenteElenchi)
        {
            ObservableCollection<DatoAssunti> DatiStampa = new ObservableCollection<DatoAssunti>();
            using (var DNROC = new LibreriaDBContext())
            {
                // A relationship overlaps the range when hiring is on or before inforzaalladata
                // and there is either no dismissal or a dismissal on or after inforzadalladata.
                // For example, a range of March to May keeps someone hired in January and
                // dismissed in April.
                var query2 = (from rapportilavoro in DNROC.rapportilavoro
                              join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                              where rapportilavoro.IdAzienda == idazienda
                              && rapportilavoro.DataAssunzione <= inforzaalladata
                              && (rapportilavoro.DataLicenziamento == null || rapportilavoro.DataLicenziamento >= inforzadalladata)
                              select new
                              {
                                  // ToList runs the query while the context is open, so the loop
                                  // below works on in-memory data.
                                  rapportilavoro.DataAssunzione,
                                  rapportilavoro.DataLicenziamento,
                                  rapportilavoro.DataTerminePrevista,
                                  rapportilavoro.DataProroga,
                                  rapportilavoro.ProgressivoAssunzione,
                                  rapportilavorovarianti = from rapportilavorovarianti in rapportilavoro.rapportilavorovarianti
                                                           join qualifiche in DNROC.qualifiche on rapportilavorovarianti.IdQualifica equals qualifiche.Id
                                                           select new
                                                           {
                                                               // The qualification is an inner join, so variants
                                                               // without a matching qualification drop out. The
                                                               // level comes from a subquery and is null when none
                                                               // matches.
                                                               rapportilavorovarianti.Decorrenza,
                                                               rapportilavorovarianti.DataFine,
                                                               rapportilavorovarianti.IdAziendeAttivita,
                                                               rapportilavorovarianti.Mansioni,
                                                               rapportilavorovarianti.OrePartTime,
                                                               livelli = (DNROC.livelli.Where(livelli => livelli.Id == rapportilavorovarianti.IdLivello)).Select(livelli => new { livelli.Codice, livelli.Descrizione }).FirstOrDefault(),
                                                               qualifiche = new { qualifiche.Codice, qualifiche.Descrizione }
                                                           },
                                  anagrafica = new { anagrafica.Cognome, anagrafica.Nome }
                              }).ToList();

                foreach (var x1 in query2)
                {
                    if (x1.rapportilavorovarianti != null)
                    {
                        DateTime? lastfine = null;
                        // The variant with the latest Decorrenza is taken first. It is null only
                        // when the relationship has no variants.
                        var x = x1.rapportilavorovarianti.OrderBy(x => x.Decorrenza).LastOrDefault();
                        if (x1.rapportilavorovarianti.Count() > 0 && x.DataFine != null)
                        {
                            // If that latest variant has an end date, the latest variant with no
                            // end date is preferred when one exists. For example, with a January
                            // variant with no end and a June variant ending in September, the
                            // January variant is used.
                            var ritorno = x1.rapportilavorovarianti.OrderBy(x => x.Decorrenza).Where(z => z.DataFine == null).LastOrDefault();
                            if (ritorno != null)
                                x = ritorno;
                        }
                        if (x != null)
                        {
                            // The chosen variant must belong to the filtered activity and must
                            // still be open or end on or after the end of the range. Otherwise the
                            // relationship produces no row.
                            if ((FiltroAttivita == null || x.IdAziendeAttivita == FiltroAttivita.Id)
                            && (x.DataFine == null || x.DataFine >= inforzaalladata)
                            && lastfine != x.Decorrenza)
                            {
                                lastfine = x.Decorrenza;
                                DatoAssunti dato = new DatoAssunti();
                                // The display name is the surname, a space, then the first name.
                                // This is the key used for sort "A".
                                dato.RagionprineVane = x1.anagrafica.Cognome + " " + x1.anagrafica.Nome;
                                dato.DataAssunzione = x1.DataAssunzione;
                                dato.DataLicenziamento = x1.DataLicenziamento;
                                dato.DataTerminePrevista = x1.DataTerminePrevista;
                                dato.DataProroga = x1.DataProroga;
                                // Livello stays unset when no level was found for the variant.
                                if (x.livelli != null)
                                    dato.Livello = x.livelli.Codice + " " + x.livelli.Descrizione;
                                dato.Qualifica = x.qualifiche.Codice + " " + x.qualifiche.Descrizione;
                                // The part-time hours are appended to the qualification in
                                // parentheses only under this licence value and only when the
                                // hours are neither null nor zero.
                                if (InfoGlobali.LicenzaUso == "985" && !FunzioniNumeriche.IsNullOrZero(x.OrePartTime))
                                    dato.Qualifica += " (" + x.OrePartTime.ToString() + ")";
                                dato.Mansioni = x.Mansioni;
                                dato.ProgressivoAssunzione = x1.ProgressivoAssunzione;
                                DatiStampa.Add(dato);
                            }
                        }
                    }
                }
            }

            ObservableCollection<DatoAssunti> ListaOrdinata = new ObservableCollection<DatoAssunti>();
            // Only "A", "D" and "P" fill the result. Any other value leaves ListaOrdinata as the
            // empty collection created above.
            switch (TipoOrdinamento)
            {
                case "A":
                    if (swDecrescenteElenchi)
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderByDescending(x => x.RagionprineVane));
                    else
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderBy(x => x.RagionprineVane));
                    break;
                case "D":
                    if (swDecrescenteElenchi)
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderByDescending(x => x.DataAssunzione));
                    else
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderBy(x => x.DataAssunzione));
                    break;
                case "P":
                    if (swDecrescenteElenchi)
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderByDescending(x => x.ProgressivoAssunzione));
                    else
                        ListaOrdinata = new ObservableCollection<DatoAssunti>(DatiStampa.OrderBy(x => x.ProgressivoAssunzione));
                    break;
            }

            // The returned collection is a new one, built from the sorted rows rather than from
            // DatiStampa itself.
            return ListaOrdinata;
        }
    }
}
