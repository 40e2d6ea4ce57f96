/*
 * Reads and writes the monthly construction-fund (cassa edile) data of workers and maps entity
 * rows to Edilizia.Model objects, with each method opening and disposing its own
 * LibreriaDBContext. The Aggiorna methods upsert one row by Id and copy the generated key back to
 * the caller only after a successful save. CancellaDatiLavoratore and cancellazionedati remove a
 * worker record's dependent site, sickness and pension-recovery rows in the same context as the
 * record, before a single save. AcquisizioneDati rebuilds a month: it clears it through
 * cancellazionedati, then for each employee from GetDipendenti it sums OreGiornaliere over the
 * days employed and prices those hours. Summary and check methods such as VerificaCasse and
 * GetRiepilogativiCantieri are built from GetDatiLavoratori, GetDatiLavoroCantieri,
 * GetDatiEdiliMalattia and GetEnti, while the anagrafica loaders fill the CNCE export and
 * bank-transfer objects.
 */
using System.Collections.Generic;
using System.Text;
using System.Linq;
using System.Linq.Expressions;
using Edilizia.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations.Schema;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Diagnostics.CodeAnalysis;
using LibreriaPaghe.DataAccess;
using System.Windows;
using LibreriaPaghe.Model;
using Microsoft.Win32;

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
    /// Upserts one worker's monthly construction record. The row with the same Id is loaded, or a
    /// new entity is created and added when no row has that Id, so an unmatched Id always ends as
    /// an insert. Properties are then copied with CopiaProprieta, and the outcome of Salvadati is
    /// the method's result.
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

    /// <summary>
    /// Deletes a worker record together with every linked site row, every linked sickness row and
    /// the first linked pension-recovery row. All removals are marked in one context, so a single
    /// Salvadati call writes the children and the parent together. When no row has the given Id
    /// nothing is marked, but the save still runs and its result is returned.
    /// </summary>
    public bool CancellaDatiLavoratore(Datiedililavoratore itemdacanc)
    {
        using (var libreriaDbContext = new LibreriaDBContext())
        {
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


                // The same list variable is reused for the worker's sickness rows, and the site
                // removals marked above stay pending in the context.
                IDRisultatidacanc2 = (from um in libreriaDbContext.datiedilimalattia
                                          where um.IdDatiEdiliLavoratore == itemdacanc.Id
                                          select um.Id).ToList();

                foreach (var id in IDRisultatidacanc2)
                {
                    var itemcanc2 = libreriaDbContext.datiedilimalattia.First(x => x.Id == id);
                    libreriaDbContext.Remove(itemcanc2);
                }

                // Only one pension-recovery row is looked up per worker, through FirstOrDefault,
                // and a null result skips the removal.
                var itemcanc3 = libreriaDbContext.datiedilirecupprevcompl.FirstOrDefault(x => x.IdDatiEdiliLavoratore == itemdacanc.Id);
                if (itemcanc3 != null)
                    libreriaDbContext.Remove(itemcanc3);


                // The parent is marked last, after all of its dependent rows have been marked in
                // the same context.
                libreriaDbContext.Remove(itemdacambiare);
            }

            var valoresalvato = Libreria.GestioneDB.Salvadati(libreriaDbContext);
            return valoresalvato;
        }
    }
    #endregion

    #region Gestione Edilizia Dati Lavoro Cantieri
    /// <summary>
    /// Returns the site rows of one worker record, each joined to its job (aziendeappaltocommessa)
    /// for the description and internal code. The join is an inner join, so a site row whose
    /// IdCommessa matches no job is left out. Nullable foreign keys become 0 in the view object,
    /// and ToList materialises the rows before the context is disposed.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Datiedililavorocantiere> GetDatiLavoroCantieri(int iddatiedililavoratore)
    {
        using (LibreriaDBContext context = new LibreriaDBContext())
        {

            // CodiceInternoCantiere takes the first non-empty code in this order: the MUT
            // identifier, then the CE cassa code, then the job Id as text. For example, an empty
            // MUT code, an empty CE code and job Id 57 give "57".
            return new System.Collections.ObjectModel.ObservableCollection<Datiedililavorocantiere>((from datiedililavorocantiere in context.datiedililavorocantiere                                                                                     
                                                                                                       join aziendeappaltocommessa in context.aziendeappaltocommessa on datiedililavorocantiere.IdCommessa equals aziendeappaltocommessa.Id

                                                                                                       where datiedililavorocantiere.IdDatiEdiliLavoratore == iddatiedililavoratore

                                                                                                       select new Datiedililavorocantiere
                                                                                                       {
                                                                                                           Id = datiedililavorocantiere.Id,
                                                                                                           IdCommessa = datiedililavorocantiere.IdCommessa ?? 0,
                                                                                                           IdDatiEdiliLavoratore = datiedililavorocantiere.IdDatiEdiliLavoratore ?? 0,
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
    /// Upserts one site row with the same load-or-add, copy and save sequence as
    /// AggiornaDatiLavoratore.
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
    /// Removes a single site row by Id and touches no other table. An Id with no match leaves
    /// nothing pending, yet Salvadati is still called and its result returned.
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
    /// Loads the sickness rows of one worker record and copies each into a Datiedilimalattia,
    /// turning a null IdDatiEdiliLavoratore into 0. The query runs once, when the
    /// ObservableCollection is built from it, and the context declared with using lives until the
    /// method returns. An unknown worker Id gives an empty collection, not null.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Datiedilimalattia> GetDatiEdiliMalattia(int iddatiedililavoratore)
    {
        System.Collections.ObjectModel.ObservableCollection<Datiedilimalattia> risultati = new();
        Datiedilimalattia? tipo;  
        using LibreriaDBContext libreriadb = new LibreriaDBContext();
        var result = libreriadb.datiedilimalattia.Where(dati => dati.IdDatiEdiliLavoratore == iddatiedililavoratore);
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
                IdDatiEdiliLavoratore = item.IdDatiEdiliLavoratore ?? 0,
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
    /// Upserts one sickness row by Id. The caller's Id is updated only when Salvadati reports
    /// success.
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
    /// Removes one sickness row by Id. The save runs even when nothing matched.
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

    /// <summary>
    /// Returns the pension-recovery data of a worker record. When no row exists it returns a fresh
    /// Datiedilirecupprevcompl with default values, so callers never receive null. If several rows
    /// share the worker Id, FirstOrDefault takes one of them.
    /// </summary>
    public Datiedilirecupprevcompl GetDatiEdiliRecPrevComp(int iddatiedililavoratore)
    {
        Datiedilirecupprevcompl tempDatiedilirecupprevcompl = new Datiedilirecupprevcompl();
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            datiedilirecupprevcompl? temp = dblibreria.datiedilirecupprevcompl.FirstOrDefault(x => x.IdDatiEdiliLavoratore == iddatiedililavoratore);
            if (temp != null)
            {
                tempDatiedilirecupprevcompl = new Datiedilirecupprevcompl()
                {
                    Anno = temp.Anno,
                    ContributoDitta = temp.ContributoDitta,
                    ContributoLavoratore = temp.ContributoLavoratore,
                    ContributoVolontario = temp.ContributoVolontario,
                    Id = temp.Id,
                    Mese = temp.Mese,
                    QuotaTFR = temp.QuotaTFR,
                    Rivalutazione = temp.Rivalutazione,
                    IdDatiEdiliLavoratore = temp.IdDatiEdiliLavoratore ?? 0
                };
            }
        }
        return tempDatiedilirecupprevcompl;

    }

    /// <summary>
    /// Upserts a pension-recovery row by Id with the same load-or-add, copy and save steps as the
    /// other Aggiorna methods. The default object from GetDatiEdiliRecPrevComp keeps its default
    /// Id, which leads here to an insert when no row has that Id.
    /// </summary>
    public bool AggiornaDatiRecPrevComp(Datiedilirecupprevcompl dato)
    {
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            datiedilirecupprevcompl? temp = dblibreria.datiedilirecupprevcompl.FirstOrDefault(x => x.Id == dato.Id);
            if (temp == null)
            {
                temp = new datiedilirecupprevcompl();
                dblibreria.Add(temp);
            }
            GestioneDB.CopiaProprieta(dato, temp);
            bool result = GestioneDB.Salvadati(dblibreria);
            // The key is copied back only on a successful save, so a newly inserted item gets
            // bridator generated Id and later updates hit the same row.
            if (result)
                dato.Id = temp.Id;
            return result;
        }
    }

    /// <summary>
    /// This overload of CancellaDatiLavoroCantiere is chosen by the argument type: given a
    /// Datiedilirecupprevcompl, it deletes a pension-recovery row, not a site row. The save runs
    /// even when the Id matched nothing.
    /// </summary>
    public bool CancellaDatiLavoroCantiere(Datiedilirecupprevcompl itemdacanc)
    {
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            datiedilirecupprevcompl? temp = dblibreria.datiedilirecupprevcompl.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (temp != null)
            {
                dblibreria.Remove(temp);
            }

            return (GestioneDB.Salvadati(dblibreria));
        }

    }

    /// <summary>
    /// Lists the employment relations of a company that overlap a month, joined to their registry
    /// entry and ordered by surname. If idazienda, mese or anno is 0 it returns null rather than an
    /// empty collection, and VerificaCasse and AcquisizioneDati replace that null with an empty
    /// list. Dipendente.Id holds the employment relation Id, while the registry Id goes into
    /// IdAnagrafe.
    /// </summary>
    public ObservableCollection<Dipendente> GetDipendenti(int idazienda, int mese, int anno)
    {
        ObservableCollection<Dipendente> ret = null;
        if (anno != 0 && idazienda != 0 && mese != 0)
        {
            // The month runs from its first day to its last, for example mese 4 gives the 1st to
            // the 30th of April.
            DateTime datainizio = new DateTime(anno, mese, 1);
            DateTime datafine;
            // December is handled on bridator own because mese + 1 would give month 13; other
            // months take the day before the next month's first, e.g. mese 2, anno 2024 gives
            // 29 February.
            if (mese == 12)
                datafine = new DateTime(anno, mese, 31);
            else
                datafine = new DateTime(anno, mese + 1, 1).AddDays(-1);
            ret = new ObservableCollection<Dipendente>();
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // A worker counts as active if hired on or before the month's last day and
                // either never dismissed or dismissed on or after bridator first day, so partial
                // months are included.
                ret = new ObservableCollection<Dipendente>(dblibreria.rapportilavoro.Join(dblibreria.anagrafica, rapporti => rapporti.IdAnagrafica, anagrafica => anagrafica.Id, (rapporti, anagrafica) => new { rapporti, anagrafica }).Where(h => h.rapporti.DataAssunzione <= datafine && (h.rapporti.DataLicenziamento == null || h.rapporti.DataLicenziamento >= datainizio) && h.rapporti.IdAzienda == idazienda).OrderBy(h => h.rapporti.anagrafica.Cognome).Select(h => new Dipendente
                {
                    Id = h.rapporti.Id,
                    CodiceFiscale = h.anagrafica.CodiceFiscale,
                    DataAssunzione = h.rapporti.DataAssunzione,
                    DataLicenziamento = h.rapporti.DataLicenziamento,
                    DataNascita = h.anagrafica.DataNascita,
                    RagionprineVane = h.anagrafica.Cognome + " " + h.anagrafica.Nome,
                    IdAnagrafe = h.anagrafica.Id
                }));
            }
        }
        return ret;
    }

    /// <summary>
    /// Returns the company's body entries that are linked to a building fund and skips entries
    /// whose IdCasseEdili is null. CodiceCassa comes from the linked casseedili row and
    /// CodiceImpresa from the entry's Matricola. VerificaCasse treats this list as the set of funds
    /// of the company.
    /// </summary>
    public ObservableCollection<AziendaEnte> GetEnti(int idazienda)
    {
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            return new ObservableCollection<AziendaEnte>(dblibreria.aziendeenti.Where(aziendaenti => aziendaenti.IdAziende == idazienda && aziendaenti.IdCasseEdili != null).Select(aziendaenti => new Edilizia.Model.AziendaEnte
            {
                Id = aziendaenti.Id,
                Descrizione = aziendaenti.Descrizione,
                CodiceCassa = aziendaenti.casseedili.CodiceCassa,
                CodiceImpresa = aziendaenti.Matricola
            }));
        }
    }

    /// <summary>
    /// Lists the jobs of a company for one body entry. Each Commessa takes its Id from the job but
    /// its Descrizione from the contract company (aziendeappalto) joined on IdAziendaAppalto, so
    /// jobs under the same contract company show the same description.
    /// </summary>
    public ObservableCollection<Commessa> GetCantieri(int idazienda, int idente)
    {
        ObservableCollection<Commessa> ret = new ObservableCollection<Commessa>();
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            var query = dblibreria.aziendeappaltocommessa.Join(dblibreria.aziendeappalto, aziendeappaltocommessa => aziendeappaltocommessa.IdAziendaAppalto, aziendeappalto => aziendeappalto.Id, (aziendeappaltocommessa, aziendeappalto) => new { aziendeappaltocommessa, aziendeappalto }).Where(h => h.aziendeappalto.IdAzienda == idazienda && h.aziendeappaltocommessa.IdAziendeEnti == idente).Select(h => new { Id = h.aziendeappaltocommessa.Id, Descrizione = h.aziendeappalto.Descrizione });
            // The query runs while it is enumerated here, inside the using block, so the context
            // is still open.
            foreach (var item in query)
            {
                Commessa tempcommessa = new Commessa()
                {
                    Id = item.Id,
                    Descrizione = item.Descrizione
                };
                ret.Add(tempcommessa);
            }
            return ret;
        }
    }

    //ottiene il Codice Cassa relativo all'azienda che opera.
    private string getCodiceConsulente(studioprofessionisti studio, int idcassa)
    {


        // Resolves the building-fund Id of the body entry passed as idcassa, then looks for a
        // studioedilizia code that pairs that fund with this studio. When no such row exists, the
        // studio's own CodiceCassaEdile is returned instead.
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            var c = dblibreria.aziendeenti.Join(dblibreria.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(h => h.aziendeenti.Id == idcassa).Select(h => h.casseedili.Id).FirstOrDefault();
            int idcassaedile = c;
            studioedilizia? studioedilizia = dblibreria.studioedilizia.FirstOrDefault(x => x.IdCassaEdile == idcassaedile && x.IdStudioProfessionista == studio.Id);
            if (studioedilizia == null)
                return studio.CodiceCassaEdile;
            else
                return studioedilizia.Codice;
        }
    }

    /// <summary>
    /// Reads TipoEdilizia from the contract behind the first contract link of a company activity.
    /// Both are loaded through navigation properties while the context is open.
    /// </summary>
    public string GetTipoContratto(int idattivita)
    {
        string ret = string.Empty;
        using (LibreriaDBContext dblibreria = new LibreriaDBContext())
        {
            aziendeattivita? aziendeattivita = dblibreria.aziendeattivita.FirstOrDefault(x => x.Id == idattivita);
            ret = aziendeattivita.aziendeattivitacontratti.First().contratti.TipoEdilizia;
        }

        return ret;
    }

    /// <summary>
    /// GetDatiAnagraficiAzienda calls this to fill the consultant's tax code.
    /// </summary>
    public string GetCodiceFiscaleConsulente(int idazienda)
    {
        using LibreriaDBContext dbContext = new();

        // Joins company to bridator consulting firm and then to that firm's registry entry. Returns
        // null when nothing matches, despite the non-null return type.
        return (from aziende in dbContext.aziende
                join studio in dbContext.studio on aziende.Studio equals studio.Id
                join anagrafica in dbContext.anagrafica on studio.IdAnagrafica equals anagrafica.Id
                where aziende.Id == idazienda
                select anagrafica.CodiceFiscale).FirstOrDefault()!;
    }
    /// <summary>
    /// Viene Restituito un Oggetto composto da un datiAppaltoCommessa e da un oggetto anagrafica
    /// dell'impresa a cui è affidato il cantiere
    /// </summary>
    /// <param name="idcantiere">Viene passato l'id del lavoro da ricercare</param>
    /// <returns></returns>
    internal CNCE_Cantiere GetAnagraficaCantiere(int idcantiere)
    {
        // One query returns the job, its contract company, that company's registry entry and the
        // site details. The site details come through the aziendecantieri navigation and may be
        // null.
        using (LibreriaDBContext dbContext = new LibreriaDBContext())
        {
            var datiappaltocommessa = (from aziendeappaltocommessa in dbContext.aziendeappaltocommessa
                                       join aziendeappalto in dbContext.aziendeappalto on aziendeappaltocommessa.IdAziendaAppalto equals aziendeappalto.Id

                                       where aziendeappaltocommessa.Id == idcantiere
                                       select new
                                       {
                                           commessa = aziendeappaltocommessa,
                                           aziendeappalto = aziendeappalto,
                                           anagraficacommittente = aziendeappalto.anagrafica,
                                           daticantiere = aziendeappaltocommessa.aziendecantieri
                                       }).FirstOrDefault();
            // Returns null when no job has this id or bridator contract company row is missing,
            // because the join is an inner join.
            if (datiappaltocommessa == null)
            {
                return (null);
            }

            CNCE_Cantiere Cantiere = new CNCE_Cantiere();

            Comuni? c = null;

            // The CE code and the MUT identifier are copied even when no site address is
            // available.
            Cantiere.CA_CodCantiereCE = datiappaltocommessa.commessa.CECodiceCassa;
            Cantiere.CA_CodiceUnivocoCongruita = datiappaltocommessa.commessa.CodiceIdentificativoMUT;

            // The address block is filled only when both the site details and their Comune code
            // are present. Otherwise the CA_ address fields keep their defaults. The municipality
            // is looked up by cadastral code in RicercaComuneProvider.ListaComuni.
            if (datiappaltocommessa.daticantiere != null && datiappaltocommessa.daticantiere.Comune != null)
            {
                c = RicercaComuneProvider.ListaComuni.FirstOrDefault(a => a.CodiceCatastale == datiappaltocommessa.daticantiere.Comune);
                Cantiere.CA_CAP = c.Cap;
                // The street type is looked up by the TipoIndirizzo Id in
                // GestoreTabelle.GetTabellaTampone(8) and then trimmed. First needs an entry with
                // that Id.
                if (datiappaltocommessa.daticantiere.TipoIndirizzo != null)
                    Cantiere.CA_TipoVia = GestoreTabelle.GetTabellaTampone(8).Where(a => a.Id == datiappaltocommessa.daticantiere.TipoIndirizzo).First().Descrizione.Trim();
                Cantiere.CA_CodiceComune = c.CodiceCatastale;
                Cantiere.CA_Comune = c.Descrizione;
                // CA_Localita repeats the municipality description that is also stored in
                // CA_Comune.
                Cantiere.CA_Localita = c.Descrizione;
                Cantiere.CA_Provincia = c.CodiceAuto;
                Cantiere.CA_Indirizzo = datiappaltocommessa.daticantiere.Indirizzo;
                Cantiere.CA_Denominazione = datiappaltocommessa.daticantiere.Descrizione;
                Cantiere.CA_NumeroCivico = datiappaltocommessa.daticantiere.NumeroCivico;
            }



            return (Cantiere);
        }
    }

    /// <summary>
    /// Removes every worker record of one body for one month and year, with bridator linked site,
    /// sickness and pension-recovery rows, in a single save. Returns true without saving when
    /// nothing matches.
    /// </summary>
    private bool cancellazionedati(int idente, int mese, int anno)
    {
        // The Ids of the worker rows and of their children are projected and materialised with
        // ToList before any Remove, and each entity is then fetched again by Id, so reading is
        // kept apart from marking removals.
        using (var mydb = new LibreriaDBContext())
        {
            //Prelevo informazioni tabella principale.
            var datientepaga = mydb.datiedililavoratore;
            //Preleva i parametri primari.
            var ris = (from x in datientepaga where x.IdEnte == idente && x.Mese == mese && x.Anno == anno select new { IDLavoratoreCantiere = x.datiedililavorocantiere.Select(x => x.Id), IDMalattira = x.datiedilimalattia.Select(x => x.Id), IDRecuperi = x.datiedilirecupprevcompl.Select(x => x.Id), IDLavoratore = x.Id }).ToList();
            // An empty month counts as success, which lets AcquisizioneDati go on to insert the
            // new data.
            if (ris.Count == 0) return true;//Se sono vuoti allore è tutto ok
            foreach (var lavoratore in ris)
            {
                // For each worker the children are marked first and the worker row last. The one
                // Salvadati call at the end writes all of these removals.
                foreach (var idcantiere in lavoratore.IDLavoratoreCantiere)
                {
                    //Eseguo la cancellazione del datiedililavorocantiere collegato ad altri.
                    mydb.Remove(mydb.datiedililavorocantiere.First(x => x.Id == idcantiere));
                }
                foreach (var idmalattia in lavoratore.IDMalattira)
                {
                    //Eseguo la cancellazione del datiedilimalattia collegato ad altri.
                    mydb.Remove(mydb.datiedilimalattia.First(x => x.Id == idmalattia));
                }
                foreach (var idrec in lavoratore.IDRecuperi)
                {
                    //Eseguo la cancellazione del datiedilirecupprevcompl collegato ad altri.
                    mydb.Remove(mydb.datiedilirecupprevcompl.First(x => x.Id == idrec));
                }
                //Eseguo la cancellazione dei dipendenti.
                mydb.Remove(mydb.datiedililavoratore.FirstOrDefault(x => x.Id == (lavoratore.IDLavoratore)));
            }
            return GestioneDB.Salvadati(mydb);//Salvo le modifiche
        }
    }

    /// <summary>
    /// Returns the Prevedi value in force for a level on a date, taken from the row with the latest
    /// Decorrenza not after that date. For example, with rows starting on the 1st of January and
    /// the 1st of July and a date in March, the January value is returned. Null means no row has
    /// started yet. AcquisizioneDati calls this with the last day of the month.
    /// </summary>
    private decimal? GetContributoPrevedi(int idlivello, DateTime decorrenza)
    {
        decimal? ris = null;
        using (var mydb = new LibreriaDBContext())
        {
            var prevedi = new ObservableCollection<ctrprevedi>((from x in mydb.ctrprevedi where x.IdLivello == idlivello && x.Decorrenza <= decorrenza orderby x.Decorrenza descending select x));
            if (prevedi != null && prevedi.Count > 0) ris = prevedi.First().Valore;
            return ris;
        }
    }


    /// <summary>
    /// Computes the scheduled hours of one calendar day from an employment variant row. Weekly
    /// hours come from OrePartTime when it is non-zero, otherwise from the variant's OreSettimanali
    /// when that is non-zero, and otherwise from the contract's weekly hours. The schedule type
    /// then picks a five-day, six-day or per-weekday split, and any other type gives 0 hours.
    /// AcquisizioneDati adds up the result for each day of employment in the month.
    /// </summary>
    private decimal OreGiornaliere(int idrapportilavorovarianti, DateTime giorno)
    {
        using (LibreriaDBContext rl2 = new LibreriaDBContext())
        {
            // The row carries weekly hours from both the variant and its contract, plus the seven
            // per-day hour fields that the "A" case reads by name.
            var variante = (from rapportilavorovarianti in rl2.rapportilavorovarianti
                            join rapportilavoro in rl2.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                            join contratti in rl2.contratti on rapportilavorovarianti.IdContratto equals contratti.Id
                            select new
                            {
                                rapportilavorovarianti.GiornoRiposo,
                                rapportilavorovarianti.OrePartTime,
                                rapportilavorovarianti.OreSettimanali,
                                OreSettimanaliContratto = contratti.OreSettimanali,
                                rapportilavorovarianti.TipoOrarioSettimanale,
                                rapportilavorovarianti.OreLunedi,
                                rapportilavorovarianti.OreMartedi,
                                rapportilavorovarianti.OreMercoledi,
                                rapportilavorovarianti.OreGiovedi,
                                rapportilavorovarianti.OreVenerdi,
                                rapportilavorovarianti.OreSabato,
                                rapportilavorovarianti.OreDomenica
                            }).First();

            decimal ore = 0;
            int giornoriposo = 0;
            // A null rest day leaves giornoriposo at 0, which is the value of DayOfWeek.Sunday, so
            // in the six-day case Sunday becomes the rest day.
            if (variante.GiornoRiposo.HasValue) giornoriposo = variante.GiornoRiposo.Value;

            decimal oralavoro = 0;
            // Part-time hours come first, and a stored 0 counts as missing, so the code falls
            // through to the weekly hours.
            if (variante.OrePartTime != null && variante.OrePartTime != 0) oralavoro = variante.OrePartTime.Value;
            else
            {
                if (variante.OreSettimanali != null && variante.OreSettimanali != 0) oralavoro = variante.OreSettimanali.Value;
                else oralavoro = variante.OreSettimanaliContratto.Value;
            }

            string orario = variante.TipoOrarioSettimanale;

            switch (orario)
            {
                case "5":
                    // On a five-day schedule the weekly hours are split over five days and rounded
                    // to two decimals, for example 40 gives 8.00 and 38 gives 7.60, and Saturday
                    // and Sunday give 0.
                    ore = decimal.Round(oralavoro / 5, 2);
                    if (giorno.DayOfWeek == DayOfWeek.Sunday || giorno.DayOfWeek == DayOfWeek.Saturday)
                    {
                        ore = 0;
                    }
                    break;
                case "6":
                    // On a six-day schedule the weekly hours are split over six days, for example
                    // 40 gives 6.67 after rounding. Only the day whose DayOfWeek number equals
                    // giornoriposo gives 0, so a value of 6 means Saturday.
                    ore = decimal.Round(oralavoro / 6, 2);
                    if ((int)giorno.DayOfWeek == giornoriposo)
                    {
                        ore = 0;
                    }
                    break;

                case "A":
                    // On a per-weekday schedule the property name is "Ore" followed by the text
                    // returned by InfoGlobali.GiornoSettimana, with ì replaced by i. That name has
                    // to match one of the anonymous row's properties, such as OreLunedi, which is
                    // then read by reflection. A null value keeps 0 hours, and a stored 99 is also
                    // read as 0.
                    var giorno1 = InfoGlobali.GiornoSettimana(giorno);
                    var prop = "Ore" + giorno1;
                    prop = prop.Replace("ì", "i");
                    if (variante.GetType().GetProperty(prop).GetValue(variante, null) != null) ore = (decimal)variante.GetType().GetProperty(prop).GetValue(variante, null);
                    if (ore == 99) ore = 0;
                    break;
            }

            return ore;
        }
    }

    /// <summary>
    /// Turns null into 0 and returns any other value unchanged.
    /// </summary>
    private decimal todecimal(decimal? valore)
    {
        return valore.HasValue ? valore.Value : 0;
    }



    /// <summary>
    /// Finds the body entry of type TipiEnti.Casse that is linked to a company activity through
    /// aziendeattivitaenti and returns its Id. A NullReferenceException raised while the query runs
    /// is turned into a null result.
    /// </summary>
    internal int? GetIdCassaCorrente(int idattivita)
    {
        using (LibreriaDBContext rl = new LibreriaDBContext())
        {
            try
            {
                int? id = (from aziendeattivitaenti in rl.aziendeattivitaenti
                           join aziendeenti in rl.aziendeenti on aziendeattivitaenti.IdAziendeEnti equals aziendeenti.Id
                           where aziendeenti.TipoEnte == (int)TipiEnti.Casse && aziendeattivitaenti.IdAttivita == idattivita
                           select aziendeenti.Id).FirstOrDefault();
                return id;
            }
            catch (NullReferenceException)
            {
                int? id = null;
                return id; 
            }

        }
    }



    /// <summary>
    /// Builds the monthly summary for a company and body entry. It gives one DatoRiepilogo for each
    /// site row of each matching worker record, carrying the worker's amounts and the ordinary and
    /// holiday hours summed over all of that worker's site rows. The query sorts the result by
    /// worker name.
    /// </summary>
    public  ObservableCollection<DatoRiepilogo> GetRiepilogo(int idente, int mese, int anno, int idazienda)
    {
        using (LibreriaDBContext db = new LibreriaDBContext())
        {

            DbSet<datiedililavorocantiere> edilavorocantieriDbSet;
            DbSet<datiedililavoratore> denunceDbSet;

            edilavorocantieriDbSet = db.datiedililavorocantiere;
            denunceDbSet = db.datiedililavoratore;
            // Site rows are joined to worker records, so only workers with at least one site row
            // show up.
            var x = from cantieri in edilavorocantieriDbSet
                    join denunce in denunceDbSet
                    on cantieri.IdDatiEdiliLavoratore equals denunce.Id
                    where denunce.IdAzienda == idazienda && denunce.IdEnte == idente && denunce.Mese == mese && denunce.Anno == anno

                    select new DatoRiepilogo
                    {
                        Dipendente = denunce.rapportilavoro.anagrafica.RagionprineVane,
                        AccantGnf = denunce.AccantonamentoGNF,
                        AccantGnfMal = denunce.AccantonamentoGNFMalInf,
                        ImponContrib = denunce.ImponibileContributivo,
                        ImponGnf = denunce.ImponibileGNF,
                        Ordinarie = denunce.datiedililavorocantiere.Sum(x => x.OreOrdinarie),
                        OreFeste = denunce.datiedililavorocantiere.Sum(x => x.OreFestivita),
                        OrePermessi = denunce.OrePermessiNonRetribuiti,
                        OreCig = denunce.OreCig,



                    };
            return new ObservableCollection<DatoRiepilogo>(x.OrderBy(x => x.Dipendente));


        }

    }



    /// <summary>
    /// Returns true only when the fund linked to the body entry has TipoVersamentoTFR equal to "T".
    /// A missing entry or fund makes FirstOrDefault return null, which gives false.
    /// </summary>
    internal bool swVersamentoTfr(int idcassa)
    {
        using (LibreriaDBContext db = new LibreriaDBContext())
        {

                return db.aziendeenti.Join(db.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(riga => riga.aziendeenti.Id == idcassa).Select(riga => riga.casseedili.TipoVersamentoTFR).FirstOrDefault()=="T";

        }
    }

    /// <summary>
    /// Returns the province Id of the fund linked to a body entry, or 0 when the entry or its fund
    /// is missing. AcquisizioneDati passes this value to the minimum-pay calculation.
    /// </summary>
    internal int GetIdProvincia(int idcassa)
    {
        using (LibreriaDBContext db = new LibreriaDBContext())
        {

                return db.aziendeenti.Join(db.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(riga => riga.aziendeenti.Id == idcassa).Select(riga => riga.casseedili.IdProvincia).FirstOrDefault();

        }
    }


    /// <summary>
    /// Fills two parallel lists for a body entry, year and month: one RiepilogoDipendente per
    /// worker record, ordered by worker name, and one RiepilogoDipendenteCantiere per site row.
    /// Both store the IdRapportoLavoro of the record, as Id and as IdDipendente, so each site row
    /// can be matched back to its worker. The out collections are created before the query runs, so
    /// they come back empty rather than null when nothing matches.
    /// </summary>
    internal void GetRiepilogoDipendenti(int idcassaedilecorrente, int AnnoCorrente, int MeseCorrente, out ObservableCollection<Edilizia.Model.RiepilogoDipendente> datidipendenti, out ObservableCollection<RiepilogoDipendenteCantiere> daticantieri)
    {
        datidipendenti = new ObservableCollection<RiepilogoDipendente>();
        daticantieri = new ObservableCollection<RiepilogoDipendenteCantiere>();

        using (var db = new LibreriaDBContext())
        {
            // The filter uses only body entry, year and month, not the company.
            var qry = from dato in db.datiedililavoratore
                      where dato.IdEnte == idcassaedilecorrente && dato.Anno == AnnoCorrente && dato.Mese == MeseCorrente
                      orderby dato.rapportilavoro.anagrafica.RagionprineVane
                      select new
                      {
                          datiedililavoratore = dato,
                          dipendente = dato.rapportilavoro.anagrafica.RagionprineVane,
                          datiedililavorocantiere = dato.datiedililavorocantiere.Select(daticantiere => new
                          {
                              datocantiere = daticantiere,
                              appalto = daticantiere.aziendeappaltocommessa
                          })
                      };

            // Each worker's site rows are projected together with their job in the same query, so
            // cantieri.appalto is available without another query.
            foreach (var dato in qry)
            {
                var datiedililavoratore = dato.datiedililavoratore;

                var dipendente = new RiepilogoDipendente()
                {
                    Dipendente = dato.dipendente,
                    ImponibileContributivo = datiedililavoratore.ImponibileContributivo,
                    ImponibileGNF = datiedililavoratore.ImponibileGNF,
                    ImponibileTFR = datiedililavoratore.ImponibileTFR,
                    OreAssenze = datiedililavoratore.OreAssenzeGiustificate,
                    OreCarenza = datiedililavoratore.OreCarenza,
                    OreCig = datiedililavoratore.OreCig,
                    OreCongedi = datiedililavoratore.OreCongedi,
                    OreFerie = datiedililavoratore.OreFerie,
                    OreInfortunio = (decimal?)(datiedililavoratore.OreInfortunio),
                    OreMalattia = datiedililavoratore.OreMalattia,
                    OrePermNonRetr = datiedililavoratore.OrePermessiNonRetribuiti,
                    Id = datiedililavoratore.IdRapportoLavoro,
                };
                datidipendenti.Add(dipendente);
                // caricamento dati cantieri
                foreach (var cantieri in dato.datiedililavorocantiere)
                {
                    var newdatocantiere = new RiepilogoDipendenteCantiere();
                    var datocantiere = cantieri.datocantiere;

                    newdatocantiere.IdDipendente = datiedililavoratore.IdRapportoLavoro;
                    // The site label is the job's Descrizione.
                    newdatocantiere.Commessa = cantieri.appalto.Descrizione;
                    newdatocantiere.OreFeste = datocantiere.OreFestivita;
                    newdatocantiere.OreOrdinarie = datocantiere.OreOrdinarie;
                    newdatocantiere.ImponibileGNF = datocantiere.ImponibileGNF;
                    newdatocantiere.ImponibileContributivo = datocantiere.ImponibileContributivo;

                    daticantieri.Add(newdatocantiere);
                }
            }
        }
    }

    /// <summary>
    /// Returns one row for each worker record of a company in a year where AccantonamentoGNF or
    /// AccantonamentoGNFMalInf is set. Each row holds the worker, the fund description, the month,
    /// and the two accruals added together through FunzioniNumeriche.ToDecimal. The company filter
    /// goes through the employment relation, not through the record's own IdAzienda.
    /// </summary>
    internal ObservableCollection<RiepilogoAnno> CaricaRiepilogoAnno(int idazienda, int annoCorrente)
    {
        ObservableCollection<Edilizia.Model.RiepilogoAnno> xdati = new ObservableCollection<RiepilogoAnno>();
        using (var db = new LibreriaDBContext())
        {
            var qrydati = from Tedi in db.datiedililavoratore
                          where (Tedi.rapportilavoro.IdAzienda == idazienda
                          && Tedi.Anno == annoCorrente
                          && (Tedi.AccantonamentoGNF != null || Tedi.AccantonamentoGNFMalInf!=null))
                          select new RiepilogoAnno()
                          {
                              IdAnagrafica = Tedi.rapportilavoro.IdAnagrafica,
                              Dipendente = Tedi.rapportilavoro.anagrafica.RagionprineVane,
                              CassaEdile = Tedi.aziendeenti.casseedili.Descrizione,
                              Mese = Tedi.Mese,
                              Accantonamento = Libreria.FunzioniNumeriche.ToDecimal(Tedi.AccantonamentoGNF)+Libreria.FunzioniNumeriche.ToDecimal(Tedi.AccantonamentoGNFMalInf)
                          };
            xdati = new ObservableCollection<RiepilogoAnno>(qrydati);
        }
        return xdati;
    }

    #region Denuncia, acquisizione e stampe
    /// <summary>
    /// I dati edili del mese per l'azienda e la cassa, con il dipendente di ciascuno.
    /// </summary>
    public ObservableCollection<Datiedililavoratore> GetDatiLavoratori(int idazienda, int mese, int anno, int idente)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // Worker records are filtered on company, month, year and body entry, then read together
        // with the registry entry and the hiring and dismissal dates. Sorting by name happens in
        // memory after ToList.
        var righe = db.datiedililavoratore.Where(x => x.IdAzienda == idazienda && x.Mese == mese && x.Anno == anno && x.IdEnte == idente)
            .Select(x => new { dato = x, x.rapportilavoro.anagrafica, x.rapportilavoro.DataAssunzione, x.rapportilavoro.DataLicenziamento }).ToList();
        ObservableCollection<Datiedililavoratore> ris = new ObservableCollection<Datiedililavoratore>();
        foreach (var riga in righe.OrderBy(x => x.anagrafica.RagionprineVane))
        {
            // CopiaProprieta fills a new view object from the entity. ContributoANCE is set by
            // hand because the entity property is spelled ContributoAnce.
            Datiedililavoratore dato = GestioneDB.CopiaProprieta(riga.dato, new Datiedililavoratore());
            dato.ContributoANCE = riga.dato.ContributoAnce;
            // Dipendente.Id holds the employment relation Id, as in GetDipendenti, so
            // VerificaCasse can compare the two.
            dato.Dipendente = new Dipendente { Id = riga.dato.IdRapportoLavoro, IdAnagrafe = riga.anagrafica.Id, RagionprineVane = riga.anagrafica.RagionprineVane, CodiceFiscale = riga.anagrafica.CodiceFiscale, DataAssunzione = riga.DataAssunzione, DataLicenziamento = riga.DataLicenziamento };
            ris.Add(dato);
        }
        return ris;
    }

    /// <summary>
    /// I contributi della cassa dell'ente in vigore alla data: l'ultima decorrenza non successiva.
    /// </summary>
    public casseedilicontributi GetContributi(int idente, DateTime data)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // A body entry that is missing, or that has no fund, gives a null idcassa.
        int? idcassa = db.aziendeenti.Where(x => x.Id == idente).Select(x => x.IdCasseEdili).FirstOrDefault();
        // Of the fund's contribution rows, the one with the latest Decorrenza on or before data is
        // returned. For example, with rows from January and July and a date in March, the January
        // row is returned. The result is null when no row has started yet.
        return db.casseedilicontributi.Where(x => x.IdCasseEdili == idcassa && x.Decorrenza <= data).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
    }

    /// <summary>
    /// Per ogni cassa edile dell'azienda, i dipendenti in forza nel mese che non hanno dati edili.
    /// </summary>
    public string VerificaCasse(int idazienda, int mese, int anno)
    {
        StringBuilder sb = new StringBuilder();
        // GetDipendenti returns null when any parameter is 0, so an empty list is used instead.
        ObservableCollection<Dipendente> dipendenti = GetDipendenti(idazienda, mese, anno) ?? new ObservableCollection<Dipendente>();
        foreach (AziendaEnte ente in GetEnti(idazienda))
        {
            // Worker records with a null IdRapportoLavoro are collected as 0. The HashSet keeps
            // each employment relation only once.
            HashSet<int> presenti = GetDatiLavoratori(idazienda, mese, anno, ente.Id).Select(x => x.IdRapportoLavoro ?? 0).ToHashSet();
            // Each fund gets a line with its count of employment relations that have data, for
            // example "Cassa A: 3 lavoratori", followed by one line for each employee in force
            // that month who has no data.
            sb.AppendLine(ente.Descrizione + ": " + presenti.Count + " lavoratori");
            foreach (Dipendente dip in dipendenti.Where(x => !presenti.Contains(x.Id)))
                sb.AppendLine("  senza dati edili: " + dip.RagionprineVane);
        }
        return sb.ToString();
    }

    /// <summary>
    /// CSV degli importi del fondo sanitario nazionale per dipendente nei mesi da ottobre 2018 a
    /// gennaio 2019, con il totale di ciascuno.
    /// </summary>
    public string CalcoloArretratiFondoSanitario(int idente)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // The rows are read into memory and then handed to ArretratiCsv as tuples.
        var righe = db.datiedililavoratore.Where(x => x.IdEnte == idente && ((x.Anno == 2018 && x.Mese >= 10) || (x.Anno == 2019 && x.Mese == 1)))
            .Select(x => new { x.rapportilavoro.anagrafica.RagionprineVane, x.rapportilavoro.anagrafica.CodiceFiscale, x.Anno, x.Mese, x.ImponibileGNF, x.FondoSanitarioNazionale }).ToList();
        return ArretratiCsv(righe.Select(x => (x.RagionprineVane, x.CodiceFiscale, x.Anno, x.Mese, x.ImponibileGNF, x.FondoSanitarioNazionale)));
    }

    /// <summary>
    /// Writes semicolon-separated text: a header line, then for each tax code its monthly lines in
    /// year and month order, followed by a Totale line. The month is written with two digits, so
    /// month 1 of year 2019 becomes 01/2019. Decimals are joined as text in the current culture, so
    /// the semicolon keeps the columns apart even where the decimal separator is a comma. Because
    /// the method is static and takes tuples, it needs no database.
    /// </summary>
    internal static string ArretratiCsv(IEnumerable<(string nome, string codicefiscale, int anno, int mese, decimal? imponibile, decimal? fondo)> righe)
    {
        StringBuilder sb = new StringBuilder("Dipendente;Codice fiscale;Mese;Imponibile GNF;Fondo sanitario\r\n");
        foreach (var dip in righe.GroupBy(x => x.codicefiscale))
        {
            foreach (var r in dip.OrderBy(x => x.anno).ThenBy(x => x.mese))
                sb.Append(r.nome + ";" + r.codicefiscale + ";" + r.mese.ToString("00") + "/" + r.anno + ";" + FunzioniNumeriche.ToDecimal(r.imponibile) + ";" + FunzioniNumeriche.ToDecimal(r.fondo) + "\r\n");
            // The total line uses the name from the group's first row and sums both amounts, for
            // example two months with imponibile 100 and 200 give 300.
            sb.Append(dip.First().nome + ";" + dip.Key + ";Totale;" + dip.Sum(x => FunzioniNumeriche.ToDecimal(x.imponibile)) + ";" + dip.Sum(x => FunzioniNumeriche.ToDecimal(x.fondo)) + "\r\n");
        }
        return sb.ToString();
    }

    /// <summary>
    /// Le ore e gli importi del mese sommati per cantiere, con le malattie dei lavoratori.
    /// </summary>
    public ObservableCollection<RiepilogoCantiere> GetRiepilogativiCantieri(int idazienda, int mese, int anno, int idente)
    {
        ObservableCollection<RiepilogoCantiere> ris = new ObservableCollection<RiepilogoCantiere>();
        // For each worker record, the sickness rows and the site rows are read by separate calls,
        // each with its own context.
        foreach (Datiedililavoratore lav in GetDatiLavoratori(idazienda, mese, anno, idente))
        {
            ObservableCollection<Datiedilimalattia> malattie = GetDatiEdiliMalattia(lav.Id);
            foreach (Datiedililavorocantiere can in GetDatiLavoroCantieri(lav.Id))
            {
                // Site entries are merged by DescrizioneCantiere, so two jobs with the same
                // description share one summary line. Each amount is accumulated through
                // ToDecimal, starting from null.
                RiepilogoCantiere r = ris.FirstOrDefault(x => x.Descrizione == can.DescrizioneCantiere);
                if (r == null) ris.Add(r = new RiepilogoCantiere { Descrizione = can.DescrizioneCantiere });
                r.AccantonamentoFerie = FunzioniNumeriche.ToDecimal(r.AccantonamentoFerie) + FunzioniNumeriche.ToDecimal(can.AccantonamentoFerie);
                r.AccantonamentoGNF = FunzioniNumeriche.ToDecimal(r.AccantonamentoGNF) + FunzioniNumeriche.ToDecimal(can.AccantonamentoGNF);
                r.ImponibileContributivo = FunzioniNumeriche.ToDecimal(r.ImponibileContributivo) + FunzioniNumeriche.ToDecimal(can.ImponibileContributivo);
                r.ImponibileGNF = FunzioniNumeriche.ToDecimal(r.ImponibileGNF) + FunzioniNumeriche.ToDecimal(can.ImponibileGNF);
                r.ImponibilprineVane = FunzioniNumeriche.ToDecimal(r.ImponibilprineVane) + FunzioniNumeriche.ToDecimal(can.ImponibilprineVane);
                r.OreFestivita = FunzioniNumeriche.ToDecimal(r.OreFestivita) + FunzioniNumeriche.ToDecimal(can.OreFestivita);
                r.OreOrdinarie = FunzioniNumeriche.ToDecimal(r.OreOrdinarie) + FunzioniNumeriche.ToDecimal(can.OreOrdinarie);
            }
            // Le malattie del lavoratore vanno al primo cantiere in cui ha lavorato nel mese.
            RiepilogoCantiere primo = ris.FirstOrDefault(x => GetDatiLavoroCantieri(lav.Id).Any(c => c.DescrizioneCantiere == x.Descrizione));
            // The entry that receives the sickness totals is the first one in ris, in insertion
            // order, whose description matches any of the worker's sites. A worker with no site
            // rows has no such entry, so their sickness totals are skipped.
            if (primo == null) continue;
            primo.ConguaglioRimborso = FunzioniNumeriche.ToDecimal(primo.ConguaglioRimborso) + malattie.Sum(x => FunzioniNumeriche.ToDecimal(x.ConguaglioRimborso));
            primo.OreAssenzeIngiustificate = FunzioniNumeriche.ToDecimal(primo.OreAssenzeIngiustificate) + malattie.Sum(x => FunzioniNumeriche.ToDecimal(x.OreAssenzeIngiustificate));
            primo.OreCarenza = FunzioniNumeriche.ToDecimal(primo.OreCarenza) + malattie.Sum(x => FunzioniNumeriche.ToDecimal(x.OreCarenza));
            primo.OreMalattiaInfortunio = FunzioniNumeriche.ToDecimal(primo.OreMalattiaInfortunio) + malattie.Sum(x => FunzioniNumeriche.ToDecimal(x.OreMalattiaInfortunio));
        }
        return ris;
    }

    /// <summary>
    /// Rifà i dati edili del mese per la cassa: cancella i precedenti e, per ogni dipendente in
    /// forza, calcola le ore ordinarie dall'orario della sua variante, l'imponibile GNF dalla paga
    /// oraria e l'accantonamento dalla percentuale della cassa, tutto sul cantiere scelto.
    /// </summary>
    public bool AcquisizioneDati(int idente, int mese, int anno, Commessa cantiere, int idazienda)
    {
        // The month is cleared first, in a separate context with its own save. If that save fails,
        // nothing new is written and false is returned.
        if (!cancellazionedati(idente, mese, anno)) return false;
        DateTime inizio = new DateTime(anno, mese, 1);
        // fine is the last day of the month, for example the 30th for April. It bounds the day
        // loop and is the date used for the Prevedi lookup.
        DateTime fine = inizio.AddMonths(1).AddDays(-1);
        int idprovincia = GetIdProvincia(idente);
        using LibreriaDBContext db = new LibreriaDBContext();
        // The body entry's fund supplies AccantonamentoEdile, and a missing fund leaves the
        // accrual null.
        casseedili cassa = db.aziendeenti.Where(x => x.Id == idente).Select(x => x.casseedili).FirstOrDefault();
        foreach (Dipendente dip in GetDipendenti(idazienda, mese, anno) ?? new ObservableCollection<Dipendente>())
        {
            // The variant with the highest Id for the employment relation is used, and employees
            // with no variant get no record.
            rapportilavorovarianti variante = db.rapportilavorovarianti.Where(x => x.IdRapportoLavoro == dip.Id).OrderByDescending(x => x.Id).FirstOrDefault();
            if (variante == null) continue;
            decimal ore = 0;
            // Only days inside the employment period are summed, so a worker hired mid-month
            // counts from the hiring day. For example, a five-day schedule of 40 weekly hours in a
            // 31-day month that starts on a Friday gives 21 weekdays at 8.00, which is 168 hours.
            for (DateTime g = inizio; g <= fine; g = g.AddDays(1))
                if (g >= dip.DataAssunzione && (dip.DataLicenziamento == null || g <= dip.DataLicenziamento)) ore += OreGiornaliere(variante.Id, g);
            // The hourly pay comes from CalcolaMinimi for the variant, the month and the fund's
            // province.
            decimal pagaoraria = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.Calcola(variante.Id, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.PerEdiliziaPagato, anno, mese, idprovincia).RetribuzioneOraria;
            decimal imponibile = Math.Round(ore * pagaoraria, 2);
            // Both amounts are rounded to two decimals. For example, 168 hours at 10.00 give
            // 1680.00, and an AccantonamentoEdile of 14.2 then gives 238.56.
            decimal? accantonamento = cassa?.AccantonamentoEdile == null ? null : Math.Round(imponibile * cassa.AccantonamentoEdile.Value / 100, 2);
            // The same imponibile fills both the GNF and the contributory amount, and IdAzienda is
            // narrowed to short.
            datiedililavoratore dato = new datiedililavoratore { IdRapportoLavoro = dip.Id, IdRapportoLavoroVariante = variante.Id, IdEnte = idente, IdAzienda = (short)idazienda, Anno = anno, Mese = mese, ImponibileGNF = imponibile, ImponibileContributivo = imponibile, AccantonamentoGNF = accantonamento };
            if (variante.IdLivello != null) dato.ContributoPrevedi = GetContributoPrevedi(variante.IdLivello.Value, fine);
            // The single site row goes on the chosen job with all hours counted as ordinary. It is
            // added through the navigation collection, so it is saved together with its parent.
            dato.datiedililavorocantiere.Add(new datiedililavorocantiere { IdCommessa = cantiere.Id, OreOrdinarie = ore, ImponibileGNF = imponibile, ImponibileContributivo = imponibile, AccantonamentoGNF = accantonamento });
            db.datiedililavoratore.Add(dato);
        }
        // One save at the end writes all the new records.
        return GestioneDB.Salvadati(db);
    }

    /// <summary>
    /// L'azienda, la sua banca e la cassa edile destinataria del bonifico del mese.
    /// </summary>
    public Bonifico CaricaDatiAnagraficiBonifico(int idazienda, int idente, int anno, int mese)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // Reads the fund's Matricola, description and province for the body entry, or null when
        // the entry is missing.
        var ente = db.aziendeenti.Where(x => x.Id == idente).Select(x => new { x.Matricola, x.casseedili.Descrizione, x.casseedili.IdProvincia }).FirstOrDefault();
        // DescrizioneBanca takes the fund description. The due date is the 20th of the month moved
        // forward one month, so mese 12 gives the 20th of January of the next year.
        Bonifico bonifico = new Bonifico
        {
            RagionprineVaneAzienda = db.aziende.Where(x => x.Id == idazienda).Select(x => x.anagrafica.RagionprineVane).FirstOrDefault(),
            DescrizioneBanca = ente?.Descrizione,
            CodiceImpresa = ente?.Matricola,
            Mese = mese,
            Anno = anno,
            // Il versamento scade il giorno 20 del mese dopo quello denunciato.
            DataScadenza = new DateTime(anno, mese, 20).AddMonths(1)
        };
        // The province name is filled only when the entry exists, the province list is loaded and
        // the list contains that Id.
        if (ente != null) bonifico.ProvinciaCassa = RicercaComuneProvider.ListaProvince?.FirstOrDefault(x => x.Id == ente.IdProvincia)?.Descrizione;
        return bonifico;
    }

    /// <summary>
    /// L'anagrafica dell'azienda per la denuncia, con il consulente e il suo codice presso la cassa.
    /// </summary>
    public DatiAnagraficiAzienda GetDatiAnagraficiAzienda(int idazienda, int idente)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // First requires the company to exist. The registry entry, the INAIL number and the studio
        // reference come from one query.
        var az = db.aziende.Where(x => x.Id == idazienda).Select(x => new { x.anagrafica, x.InailNumero, x.Studio }).First();
        DatiAnagraficiAzienda dat = new DatiAnagraficiAzienda
        {
            RagionprineVane = az.anagrafica.RagionprineVane,
            CodiceFiscale = az.anagrafica.CodiceFiscale,
            PartitaIva = az.anagrafica.PartitaIva,
            Indirizzo = az.anagrafica.IndirizzoLegale,
            NumeroCivico = az.anagrafica.NumeroCivicoLegale,
            CodiceComune = az.anagrafica.ComuneLegale,
            Email = az.anagrafica.IndirizzoEmail,
            EmailPec = az.anagrafica.IndirizzoEmailPEC,
            Telefono = az.anagrafica.NumeroTelefono1,
            Fax = az.anagrafica.NumeroFax,
            CodiceInail = az.InailNumero?.ToString(),
            CodiceFiscaleConsulente = GetCodiceFiscaleConsulente(idazienda)
        };
        // Municipality, province code and postcode are filled only when the legal comune code is
        // found in ListaComuni, and otherwise they stay null.
        Comuni comune = RicercaComuneProvider.ListaComuni?.FirstOrDefault(x => x.CodiceCatastale == az.anagrafica.ComuneLegale);
        if (comune != null)
        {
            dat.Comune = comune.Descrizione;
            dat.Provincia = comune.CodiceAuto;
            dat.Cap = comune.Cap;
        }
        // La sede dei lavori è la sede legale.
        dat.SlIndirizzo = dat.Indirizzo; dat.SlNumeroCivico = dat.NumeroCivico; dat.SlCodiceComune = dat.CodiceComune;
        // These copies run after the municipality lookup, so the work-site fields also get the
        // comune, province and postcode.
        dat.SlComune = dat.Comune; dat.SlProvincia = dat.Provincia; dat.SlCap = dat.Cap;
        // The consultant data comes from the studioprofessionisti row of the company's studio.
        // Without that row, CodiceConsulente, Referente and TelefonoConsulente stay unset.
        studioprofessionisti studio = db.studioprofessionisti.FirstOrDefault(x => x.IdStudio == az.Studio);
        if (studio != null)
        {
            // idente is passed as the body entry whose fund selects the studio-specific code.
            dat.CodiceConsulente = getCodiceConsulente(studio, idente);
            dat.Referente = studio.anagrafica?.RagionprineVane;
            dat.TelefonoConsulente = studio.anagrafica?.NumeroTelefono1;
        }
        return dat;
    }

    /// <summary>
    /// Il tipo di contratto edile (01-04) della prima attività collegata all'ente.
    /// </summary>
    public string GetTipoContrattoEdilizia(int idente)
    {
        using LibreriaDBContext db = new LibreriaDBContext();
        // Casting to int? makes FirstOrDefault return null rather than 0 when no activity is
        // linked, and in that case the empty string is returned.
        int? idattivita = db.aziendeattivitaenti.Where(x => x.IdAziendeEnti == idente).Select(x => (int?)x.IdAttivita).FirstOrDefault();
        return idattivita == null ? string.Empty : GetTipoContratto(idattivita.Value);
    }

    /// <summary>
    /// I dati anagrafici del lavoratore della variante: nome, nascita, residenza, assunzione e la
    /// cessazione (aaaa-mm-gg, che la denuncia riduce al giorno quando cade nel mese).
    /// </summary>
    public void CaricaDatiAnagraficiLavoratore(CNCE_Lavoratore lav, int? idvariante)
    {
        // When the variant is null, or no variant has that Id, lav is left as it was.
        if (idvariante == null) return;
        using LibreriaDBContext db = new LibreriaDBContext();
        var r = db.rapportilavorovarianti.Where(x => x.Id == idvariante).Select(x => new { x.rapportilavoro.anagrafica, x.rapportilavoro.DataAssunzione, x.rapportilavoro.DataLicenziamento, x.OrePartTime }).FirstOrDefault();
        if (r == null) return;
        lav.LV_Cognome = r.anagrafica.Cognome;
        lav.LV_Nome = r.anagrafica.Nome;
        lav.LV_CodiceFiscale = r.anagrafica.CodiceFiscale;
        // Any value other than "F", null included, is mapped to M.
        lav.LV_Sesso = r.anagrafica.Sesso == "F" ? CNCE_LavoratoreLV_Sesso.F : CNCE_LavoratoreLV_Sesso.M;
        lav.LV_IndirizzoResidenza = r.anagrafica.IndirizzoLegale;
        lav.LV_NumCivicoResidenza = r.anagrafica.NumeroCivicoLegale;
        lav.LV_CAPResidenza = r.anagrafica.CapLegale?.ToString();
        // OrePartTime greater than 0 marks part-time, and null or 0 gives full-time.
        lav.LV_TipoOccupazione = r.OrePartTime > 0 ? CNCE_LavoratoreLV_TipoOccupazione.P : CNCE_LavoratoreLV_TipoOccupazione.F;
        // Without a dismissal date, LV_GiornoCessazione is left untouched.
        if (r.DataLicenziamento != null) lav.LV_GiornoCessazione = r.DataLicenziamento.Value.ToString("yyyy-MM-dd");
    }
    #endregion
}
