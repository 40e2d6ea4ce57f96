/*
 * Reads employment relationship records and union profile lists through the library's database
 * context and turns the rows into the application's models. GetRapportoLavoro fetches one record
 * together with the union and pension fund behind its chosen profiles, copies it into a model and
 * splits a packed month-year value. GetProfiliSindacati builds a selectable list of profiles for
 * one union. Each method opens and disposes its own context, so the two methods share no state and
 * can be called in any order.
 */
using LibreriaFormulario;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace RapportiLavoro.DataAccess
{
    public class RapportiLavoroProvider
    {

        /// <summary>
        /// Returns null when no record has the given id; otherwise it returns a new model built
        /// from the stored row.
        /// </summary>
        public Model.Rapportilavoro GetRapportoLavoro(int idRapportoLavoro)
        {
            using (var pippo = new Libreria.DataContext.LibreriaDBContext())
            {
                // One query loads the record together with the union and pension fund linked to
                // bridator chosen profiles; each linked part is null when no profile matches.
                var Result = pippo.rapportilavoro.Where(x => x.Id == idRapportoLavoro).Select(x =>
                new
                {
                    rapportilavoro = x,
                    sindacatiprofili = pippo.sindacatiprofili.Join(pippo.sindacati,
                        sindacatiprofili => sindacatiprofili.IdSindacato,
                        sindacati => sindacati.Id,
                        (sindacatiprofili, sindacati) => new
                        {
                            sindacatiprofili,
                            sindacati
                        })
                        .Where(csr => csr.sindacatiprofili.Id == x.IdProfiloSindacato)
                        .Select(csr => new
                        {
                            IdSindacato = csr.sindacati.Id,
                        }).FirstOrDefault(),
                    fondipensioneprofili = pippo.fondipensioneprofili.Join(pippo.fondipensione,
                        fondipensioneprofili => fondipensioneprofili.IdFondiPensione,
                        fondipensione => fondipensione.Id,
                        (fondipensioneprofili, fondipensione) => new
                        {
                            fondipensioneprofili,
                            fondipensione
                        })
                    .Where(csr => csr.fondipensioneprofili.Id == x.IdProfiloFondo)
                    .Select(csr => new
                    {
                        IdFondipensione = csr.fondipensione.Id,
                    }).FirstOrDefault()
                }).FirstOrDefault();


                if (Result == null)
                    return null;

                Model.Rapportilavoro RL = new Model.Rapportilavoro();

                // The matching columns are copied first, so the assignments below only add the
                // derived union and fund ids on top of the copied values.
                Libreria.GestioneDB.CopiaProprieta(Result.rapportilavoro, RL);

                // The union id is filled in only when a union profile is set; otherwise
                // IdSindacato is left as the copy set it.
                if (Result.rapportilavoro.IdProfiloSindacato != null)
                {
                    RL.IdProfiloSindacato = Result.rapportilavoro.IdProfiloSindacato;

                    RL.IdSindacato = Result.sindacatiprofili.IdSindacato;
                }

                if (Result.rapportilavoro.IdProfiloFondo != null)
                {
                    RL.IdProfiloFondo = Result.rapportilavoro.IdProfiloFondo;

                    RL.IdFondo = Result.fondipensioneprofili.IdFondipensione;
                }

                // The stored value packs the month and a two-digit year as MMYY: for 325, 325 /
                // 100 = 3.25 truncates to month 3, and 325 % 100 + 2000 gives year 2025.
                if (RL.MeseInizioVersamentoTesoreria != null)
                {
                    decimal nVersamento = Convert.ToDecimal(RL.MeseInizioVersamentoTesoreria) / 100;
                    RL.MeseInizioTesoreria = (Int32)(Math.Truncate(nVersamento));
                    RL.AnnoInizioTesoreria = RL.MeseInizioVersamentoTesoreria % 100 + 2000;
                }

                return RL;
            }
        }
        internal ObservableCollection<Model.ProfiloSindacato> GetProfiliSindacati(int? SindacatoFiltro)
        {
            // The list always starts with a blank profile, so a caller can offer "no profile" as a
            // choice; when there is no union filter, that blank entry is the whole result.
            ObservableCollection<Model.ProfiloSindacato> Profili = new ObservableCollection<Model.ProfiloSindacato>();

            Profili.Add(new Model.ProfiloSindacato()); //inserisco profilo vuoto

            if (SindacatoFiltro == null)
                return Profili;

            using (var pippo = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var cs in pippo.sindacatiprofili.Where(x => x.IdSindacato == SindacatoFiltro))
                {
                    // Profiles with a null or empty description get a label built from their id,
                    // so id 7 is shown as "Profilo Id 7".
                    Profili.Add(new Model.ProfiloSindacato()
                    {
                        Id = cs.Id,
                        Descrizione = (!string.IsNullOrEmpty(cs.Descrizione) ? cs.Descrizione : $"Profilo Id {cs.Id}")
                    });
                }
                return Profili;
            }
        }
    }
}
