/*
 * Reads, upserts and deletes an employee's per-year tax and deduction settings. Each method opens
 * its own LibreriaDBContext and disposes it before returning, so entities never leave the method.
 * Reads copy rows into Anagraficadatiannuali model objects, and writes look the row up again by
 * Id. AggiornaDatiAnnuali inserts when the Id is not found, and CancellaDatiAnnuali removes the
 * dependant anagraficacarichi rows together with the year row in one save.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        public ObservableCollection<Anagraficadatiannuali> GetDatiAnnuali(Dipendente dipendente)
        {
            ObservableCollection<Anagraficadatiannuali> listaritorno = new ObservableCollection<Anagraficadatiannuali>();
            using (var dbint = new LibreriaDBContext())
            {
                // Rows are matched on the employee's DatiAnagrafici.Id with no ordering, so the
                // list follows the order the database returns. No rows gives an empty collection,
                // not null.
                var q = dbint.anagraficadatiannuali.Where(anagraficadatiannuali => anagraficadatiannuali.IdAnagrafica == dipendente.DatiAnagrafici.Id);
                
                foreach (var item in q)
                {
                    Anagraficadatiannuali anagraficheannuali = new Anagraficadatiannuali();
                    // Copying into a new model object keeps the returned items apart from the
                    // context that is disposed at the end of the using block.
                    GestioneDB.CopiaProprieta(item, anagraficheannuali);
                    listaritorno.Add(anagraficheannuali);
                }
                return listaritorno;
            }
        }
        public bool AggiornaDatiAnnuali(Anagraficadatiannuali item)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var dbitem = dbint.anagraficadatiannuali.FirstOrDefault(x => x.Id == item.Id);
                // An Id with no matching row, such as 0 for a new item, takes the insert path.
                // First throws if IdAnagrafica names no anagrafica row.
                if (dbitem == null)
                {
                    dbitem = new Libreria.Model.anagraficadatiannuali();
                    dbitem.anagrafica = dbint.anagrafica.First(x => x.Id == item.IdAnagrafica);
                    dbint.Add(dbitem);
                }
                // Fields are copied one by one, so the anagrafica link is set only on insert and a
                // changed IdAnagrafica on an existing row has no effect.
                dbitem.AnnoDecorrenza = item.AnnoDecorrenza;
                dbitem.AlqFiscaleFissa = item.AlqFiscaleFissa;
                dbitem.AltriRedditiDetrazioni = item.AltriRedditiDetrazioni;
                dbitem.RedditoPresunto = item.RedditoPresunto;
                dbitem.swAlqFissaConguaglio=item.swAlqFissaConguaglio;
                dbitem.swAnfConiuge = item.swAnfConiuge;
                dbitem.swEsclDetassazionePremi = item.swEsclDetassazionePremi;
                dbitem.swEsclDetassazioneMance = item.swEsclDetassazioneMance;
                dbitem.swDetrazioniFamiglieNumerose = item.swDetrazioniFamiglieNumerose;
                dbitem.swDetrazioniPerMesi = item.swDetrazioniPerMesi;
                dbitem.swDetrazioniStagionali = item.swDetrazioniStagionali;
                dbitem.swEsclDetrazioneMinima = item.swEsclDetrazioneMinima;
                dbitem.swEsclDetrazioniPersonali = item.swEsclDetrazioniPersonali;
                dbitem.swEsclusioneAnf = item.swEsclusioneAnf;
                dbitem.TipoDetrazioneMensile = item.TipoDetrazioneMensile;


                bool ris = dbint.Salvadati();
                // Writing the row's Id back after Salvadati lets a newly inserted item be updated
                // or deleted later by Id.
                item.Id = dbitem.Id;
                return ris;
            }
        }
        public bool CancellaDatiAnnuali(Anagraficadatiannuali item)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var aa = from anagraficacarichi in dbint.anagraficacarichi
                         join anagraficadatiannuali in dbint.anagraficadatiannuali on
                                anagraficacarichi.IdDatAnnuali equals anagraficadatiannuali.Id
                         where anagraficadatiannuali.Id == item.Id
                         select anagraficacarichi;
                // The dependant rows are marked for removal before the year row, and one Salvadati
                // call saves both.
                List<anagraficacarichi> listacarichi = aa.ToList();
                foreach (anagraficacarichi parentesi in listacarichi)
                {
                    dbint.Remove(parentesi);
                }
                var dbitem = dbint.anagraficadatiannuali.FirstOrDefault(x=>x.Id ==item.Id);
                // A missing year row is not an error: nothing is removed, since the join also
                // matched nothing, and the Salvadati result is still returned.
                if (dbitem != null)
                    dbint.Remove(dbitem);
                return dbint.Salvadati();
            }
        }
    }
}
