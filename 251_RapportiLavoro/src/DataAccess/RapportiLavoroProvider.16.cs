/*
 * Reads and writes employment relationships and their incentive and "arretrato" (infoagg) rows,
 * each method opening and disposing its own LibreriaDBContext, so no state is shared between
 * calls. GetSceltaTfr queries open relationships in state "F" with no TFR choice date, then
 * filters them in memory by the pay type of a linked activity and an optional company. It maps the
 * survivors to RicercaRapporti rows sorted by company code and employee name. The other methods
 * load, upsert or delete single rows, moving values between database entities and view-model
 * objects with CopiaProprieta.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using RapportiLavoro.Model;
using RapportiLavoro.MVVM;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace RapportiLavoro.DataAccess
{

    public partial class RapportiLavoroProvider
    {


        /// <summary>
        /// Shows the wait cursor while loading and restores the arrow before returning; passing
        /// null for idazienda lists relationships of every company.
        /// </summary>
        internal ObservableCollection<RicercaRapporti> GetSceltaTfr(int? idazienda)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<RicercaRapporti> listarapporti = new ObservableCollection<RicercaRapporti>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // A relationship qualifies while its DataLicenziamento is missing or later than
                // now, so a future termination still counts as open; Attivita is the first
                // activity reached through the relationship's variants, or null when it has none.
                var rapporti = from TRL in dbContext.rapportilavoro
                               where TRL.Stato == "F" &&
                       (TRL.DataLicenziamento == null || TRL.DataLicenziamento > DateTime.Now) &&
                       TRL.DataSceltaTfr == null
                               select new
                               {
                                   Rapporto = TRL,
                                   Attivita = (from Trlv in TRL.rapportilavorovarianti
                                               select Trlv.aziendeattivita).FirstOrDefault()
                               };
                List<Model.RicercaRapporti> rapportilavoro = new List<Model.RicercaRapporti>();
                foreach (var item in rapporti)
                {
                    // This filter runs in memory on the materialized results. Rows without an
                    // activity, or whose TipoPaghe is "P", "E" or "D", are dropped. For example,
                    // with idazienda 5 only relationships whose IdAzienda is 5 remain.
                    if (item.Attivita != null && item.Attivita.TipoPaghe != "P" &&
                        item.Attivita.TipoPaghe != "E" &&
                        item.Attivita.TipoPaghe != "D" &&
                         (idazienda == null || item.Rapporto.IdAzienda == idazienda))
                    {
                        RicercaRapporti ric = new RicercaRapporti();
                        ric.IdRapportoLavoro = item.Rapporto.Id;
                        ric.IdAnagraficaDipendente = item.Rapporto.anagrafica.Id;
                        ric.RagionprineVaneDipendente = item.Rapporto.anagrafica.RagionprineVane;
                        ric.CodiceFiscaleDipendente = item.Rapporto.anagrafica.CodiceFiscale;
                        ric.DataAssunzione = item.Rapporto.DataAssunzione;
                        ric.DataAnzianita = item.Rapporto.DataAnzianita;
                        ric.DataLicenziamento = item.Rapporto.DataLicenziamento;
                        ric.Stato = item.Rapporto.Stato;
                        ric.IdAzienda = item.Rapporto.IdAzienda;
                        // The navigation properties aziende and anagrafica are read inside the
                        // using block, while the context is still open.
                        ric.CodiceAzienda = item.Rapporto.aziende.Codice;
                        ric.RagionprineVaneAzienda = item.Rapporto.aziende.anagrafica.RagionprineVane;

                        rapportilavoro.Add(ric);
                    }
                }
                // Orders by company code first, then by employee RagionprineVane within each
                // company.
                listarapporti = new ObservableCollection<Model.RicercaRapporti>(rapportilavoro.OrderBy(z => z.CodiceAzienda).ThenBy(z => z.RagionprineVaneDipendente));
            }

            Mouse.OverrideCursor = Cursors.Arrow;


            return listarapporti;
        }
        /// <summary>
        /// Returns every incentive row of one relationship with the given code, sorted by Anno and
        /// then AnnoMese; an empty collection means none match.
        /// </summary>
        internal ObservableCollection<Rapportilavoroincentivi> GetRapportoIncentivo(int idrapporto, string codiceincentivo)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                ObservableCollection<Rapportilavoroincentivi> agplist = new ObservableCollection<Rapportilavoroincentivi>();
                var agpquery = from incent in dbContext.rapportilavoroincentivi
                               where incent.IdRapportoLavoro == idrapporto && incent.Codice == codiceincentivo

                               select incent;

                foreach (var item in agpquery)
                {
                    Rapportilavoroincentivi infoagg = new Rapportilavoroincentivi();
                    // Fills a new view-model object, so callers receive instances separate from
                    // the context's entities.
                    item.CopiaProprieta<Libreria.Model.rapportilavoroincentivi, RapportiLavoro.Model.Rapportilavoroincentivi>(infoagg);
                    agplist.Add(infoagg);
                }

                return new ObservableCollection<Rapportilavoroincentivi>(agplist.OrderBy(x => x.Anno).ThenBy(x => x.AnnoMese));
            }
        }

        internal void AggiornaRapportoIncentivo(Rapportilavoroincentivi rappincentivo)
        {
            // A new row (Id 0) whose Soglia and ContributiPieni are both null or zero is not
            // stored. An existing row with the same values is still updated.
            if (rappincentivo.Id == 0 && rappincentivo.Soglia.IsNullOrZero() && rappincentivo.ContributiPieni.IsNullOrZero()) return;
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {


                // Upsert: when no row has this Id, including Id 0, a new entity is added and then
                // filled.
                var incentivo = dbContext.rapportilavoroincentivi.FirstOrDefault(x => x.Id == rappincentivo.Id);
                if (incentivo == null)
                {
                    incentivo = new Libreria.Model.rapportilavoroincentivi();
                    dbContext.Add(incentivo);
                }
                // Values are copied onto the entity after it is added or found, so the save
                // persists them.
                rappincentivo.CopiaProprieta<Rapportilavoroincentivi, Libreria.Model.rapportilavoroincentivi>(incentivo);
                dbContext.Salvadati();
            }
        }


        /// <summary>
        /// An Id that matches no row does nothing and raises no error.
        /// </summary>
        internal void CancellaRappIncentivo(int idrappinc)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var incentivo = dbContext.rapportilavoroincentivi.FirstOrDefault(x => x.Id == idrappinc);
                if (incentivo != null)
                {
                    dbContext.Remove(incentivo);
                    dbContext.Salvadati();
                }
            }
        }
        /// <summary>
        /// Returns false when no row has the item's Id; otherwise returns the result of Salvadati.
        /// </summary>
        internal bool CancellaArretrato(Rapportilavoroinfoagg item)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var infoagg = dbContext.rapportilavoroinfoagg.FirstOrDefault(x => x.Id == item.Id);
                if (infoagg == null) return false;
                dbContext.Remove(infoagg);
                return dbContext.Salvadati();
            }
        }
        /// <summary>
        /// Unlike the incentive upsert, this has no guard for empty values: a missing Id always
        /// produces a new row.
        /// </summary>
        internal bool AggiornaArretrato(Rapportilavoroinfoagg item)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var infoagg = dbContext.rapportilavoroinfoagg.FirstOrDefault(x => x.Id == item.Id);
                if (infoagg == null)
                {
                    infoagg = new Libreria.Model.rapportilavoroinfoagg();
                    dbContext.rapportilavoroinfoagg.Add(infoagg);
                }
                item.CopiaProprieta<Rapportilavoroinfoagg, Libreria.Model.rapportilavoroinfoagg>(infoagg);
                return dbContext.Salvadati();}
        }
    }
}
