using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;

using Edilizia.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.GestioneAnagrafica.Model;
using Azienda = Libreria.Model.Azienda;

namespace Edilizia.DataAccess;

public partial class EdiliziaProvider
{
    #region attributi
    string connectionstring;
    System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiindirizzi;
    #endregion

    #region Costruttore
    /// <summary>
    /// Each method opens and disposes bridator own LibreriaDBContext, so there is no shared tracked
    /// state between calls.
    /// </summary>
    public EdiliziaProvider()
    {
    }
    #endregion



    #region Gestione DatiEdiliLavoratore
    /// <summary>
    /// Upsert: an unknown Id, including 0 for a new record, adds a fresh row; otherwise the stored
    /// row is overwritten by property copy. The generated Id is written back to the caller's object
    /// only when the save succeeds.
    /// </summary>
    public bool AggiornaDatiLavoratore(Datiedililavoratore dato)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            var itemdacambiare = libreriaDbContext.datiedililavoratore.FirstOrDefault(x => x.Id == dato.Id);
            if (itemdacambiare == null)
            {
                itemdacambiare = new Libreria.Model.datiedililavoratore();
                libreriaDbContext.Add(itemdacambiare!);
            }

            // The copy runs after Add for new rows, so the tracked entity already exists when bridator
            // values are filled in.
            Libreria.GestioneDB.CopiaProprieta(dato, itemdacambiare);

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            // On a failed save the caller's Id is left unchanged, so a new item keeps bridator unsaved
            // Id and can be submitted again.
            if (valoresalvato)
                dato.Id = itemdacambiare!.Id;
            return valoresalvato;
        }           
    }

    public bool CancellaDatiLavoratore(Datiedililavoratore itemdacanc)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            // Children are removed before the worker row in the same context, so one save call
            // either commits the whole set of deletions or none of them.
            var itemdacambiare = libreriaDbContext.datiedililavoratore.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (itemdacambiare != null)
            {
                // Ids are materialised first and each entity is fetched again by Id. The loop
                // therefore never enumerates a query while marking bridator rows for removal.
                List<int> IDRisultatidacanc2 = (from um in libreriaDbContext.datiedililavorocantiere
                                                 where um.IdDatiEdiliLavoratore == itemdacanc.Id
                                                 select um.Id).ToList();

                foreach (var id in IDRisultatidacanc2)
                {
                    var itemcanc2 = libreriaDbContext.datiedililavorocantiere.First(x => x.Id == id);
                    libreriaDbContext.Remove(itemcanc2);
                }


                IDRisultatidacanc2 = (from um in libreriaDbContext.datiedilimalattia
                                          where um.IdDatiEdiliLavoratore == itemdacanc.Id
                                          select um.Id).ToList();

                foreach (var id in IDRisultatidacanc2)
                {
                    var itemcanc2 = libreriaDbContext.datiedilimalattia.First(x => x.Id == id);
                    libreriaDbContext.Remove(itemcanc2);
                }

                // Only the first pension-recovery record linked to the worker is removed; any
                // further rows with the same IdDatiEdiliLavoratore stay in the table.
                var itemcanc3 = libreriaDbContext.datiedilirecupprevcompl.FirstOrDefault(x => x.IdDatiEdiliLavoratore == itemdacanc.Id);
                if (itemcanc3 != null)
                    libreriaDbContext.Remove(itemcanc3);


                libreriaDbContext.Remove(itemdacambiare);
            }

            // The save runs even when no worker was found, so deleting a missing Id returns
            // whatever Salvadati reports for a context with no changes.
            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            return valoresalvato;
        }
    }
    #endregion

    #region Gestione Edilizia Dati Lavoro Cantieri
    public System.Collections.ObjectModel.ObservableCollection<Datiedililavorocantiere> GetDatiLavoroCantieri(int iddatiedililavoratore)
    {
        using (LibreriaDBContext context = new LibreriaDBContext())
        {

            // Inner join on the site (commessa): a site entry whose IdCommessa matches no
            // aziendeappaltocommessa row is left out of the list entirely.
            return new System.Collections.ObjectModel.ObservableCollection<Datiedililavorocantiere>((from datiedililavorocantiere in context.datiedililavorocantiere                                                                                     
                                                                                                       join aziendeappaltocommessa in context.aziendeappaltocommessa on datiedililavorocantiere.IdCommessa equals aziendeappaltocommessa.Id

                                                                                                       where datiedililavorocantiere.IdDatiEdiliLavoratore == iddatiedililavoratore

                                                                                                       select new Datiedililavorocantiere
                                                                                                       {
                                                                                                           Id = datiedililavorocantiere.Id,
                                                                                                           IdCommessa = datiedililavorocantiere.IdCommessa,
                                                                                                           IdDatiEdiliLavoratore = datiedililavorocantiere.IdDatiEdiliLavoratore,
                                                                                                           ImponibileContributivo = datiedililavorocantiere.ImponibileContributivo,
                                                                                                           ImponibileGNF = datiedililavorocantiere.ImponibileGNF,
                                                                                                           ImponibilprineVane = datiedililavorocantiere.ImponibilprineVane,
                                                                                                           NumeroCantiere = datiedililavorocantiere.NumeroCantiere,
                                                                                                           OreFestivita = datiedililavorocantiere.OreFestivita,
                                                                                                           OreOrdinarie = datiedililavorocantiere.OreOrdinarie,

                                                                                                           DescrizioneCantiere = aziendeappaltocommessa.Descrizione,
                                                                                                           CodiceInternoCantiere = string.IsNullOrEmpty(aziendeappaltocommessa.CodiceIdentificativoMUT) ?
                                                                                                                                    (!string.IsNullOrEmpty(aziendeappaltocommessa.CECodiceCassa) ? aziendeappaltocommessa.CECodiceCassa : aziendeappaltocommessa.Id.ToString()) :
                                                                                                                                aziendeappaltocommessa.CodiceIdentificativoMUT,

                                                                                                           AccantonamentoGNF = datiedililavorocantiere.AccantonamentoGNF,
                                                                                                           AccantonamentoFerie = datiedililavorocantiere.AccantonamentoFerie,

                                                                                                       }).ToList());
        }
    }

    /// <summary>
    /// Same upsert pattern as for the worker data, applied to a single site entry.
    /// </summary>
    public bool AggiornaDatiLavoroCantiere(Datiedililavorocantiere dato)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            var itemdacambiare = libreriaDbContext.datiedililavorocantiere.FirstOrDefault(x => x.Id == dato.Id);
            if (itemdacambiare == null)
            {
                itemdacambiare = new Libreria.Model.datiedililavorocantiere();
                libreriaDbContext.Add(itemdacambiare!);
            }

            Libreria.GestioneDB.CopiaProprieta(dato, itemdacambiare);

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            if (valoresalvato)
                dato.Id = itemdacambiare!.Id;
            return valoresalvato;
        }
    }

    /// <summary>
    /// Removes one site entry only; the worker record and other entries are untouched. A missing Id
    /// just produces a save with nothing removed.
    /// </summary>
    public bool CancellaDatiLavoroCantiere(Datiedililavorocantiere itemdacanc)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            var itemdacambiare = libreriaDbContext.datiedililavorocantiere.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (itemdacambiare != null)
            {
                libreriaDbContext.Remove(itemdacambiare);
            }

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            return valoresalvato;
        }
    }
    #endregion


    #region Gestione Dati Edili Malattia
    /// <summary>
    /// Builds detached view-model copies of every sickness/injury row for the worker, so the caller
    /// can edit the results after the context is disposed. It returns an empty collection when the
    /// worker has none.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Datiedilimalattia> GetDatiEdiliMalattia(int iddatiedililavoratore)
    {
        System.Collections.ObjectModel.ObservableCollection<Datiedilimalattia> risultati = new();
        Datiedilimalattia? tipo;  
        using LibreriaDBContext libreriadb = new LibreriaDBContext();
        var result = libreriadb.datiedilimalattia.Where(dati => dati.IdDatiEdiliLavoratore == iddatiedililavoratore);
        // Materialising the rows here runs the query once, while the context is still open.
        System.Collections.ObjectModel.ObservableCollection<Libreria.Model.datiedilimalattia> risdacontrol =
                                        new System.Collections.ObjectModel.ObservableCollection<Libreria.Model.datiedilimalattia>(result);

        foreach (Libreria.Model.datiedilimalattia item in risdacontrol)
        {
            tipo = new()
            {
                ConguaglioRimborso = item.ConguaglioRimborso,
                ContinuazioneMalattia = item.ContinuazioneMalattia,
                DataInizio = item.DataInizio,
                GiornoFine = item.GiornoFine,
                GiornoInizio = item.GiornoInizio,
                Id = item.Id,
                IdDatiEdiliLavoratore = item.IdDatiEdiliLavoratore,
                OreAssenzeIngiustificate = item.OreAssenzeIngiustificate,
                OreCarenza = item.OreCarenza,
                OreMalattiaInfortunio = item.OreMalattiaInfortunio,
                Ricaduta = item.Ricaduta,
                Tipo = item.Tipo,
            };
            risultati.Add(tipo);
        }

        return risultati;
    }

    

    /// <summary>
    /// Same upsert pattern as for the worker data, applied to a single sickness/injury record.
    /// </summary>
    public bool AggiornaDatiEdiliMalattia(Datiedilimalattia dato)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            var itemdacambiare = libreriaDbContext.datiedilimalattia.FirstOrDefault(x => x.Id == dato.Id);
            if (itemdacambiare == null)
            {
                itemdacambiare = new Libreria.Model.datiedilimalattia();
                libreriaDbContext.Add(itemdacambiare!);
            }

            Libreria.GestioneDB.CopiaProprieta(dato, itemdacambiare);

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            if (valoresalvato)
                dato.Id = itemdacambiare!.Id;
            return valoresalvato;
        }
    }

    /// <summary>
    /// Removes one sickness/injury record; an unknown Id saves with no changes.
    /// </summary>
    public bool CancellaDatiEdiliMalattia(Datiedilimalattia itemdacanc)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
            var itemdacambiare = libreriaDbContext.datiedilimalattia.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (itemdacambiare != null)
            {
                libreriaDbContext.Remove(itemdacambiare);
            }

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            return valoresalvato;
        }
    }
    #endregion

}
