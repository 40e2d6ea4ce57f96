using Controlli;
using Edilizia.Edilizia;
using Edilizia.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations.Schema;
using System.Linq;

namespace Edilizia.DataAccess
{
    public partial class EdiliziaProvider
    {
        public Datiedilirecupprevcompl GetDatiEdiliRecPrevComp(int iddatiedililavoratore)
        {
            // When no record exists for the worker, an empty instance is returned instead of null,
            // so callers can bind to it directly.
            Datiedilirecupprevcompl tempDatiedilirecupprevcompl = new Datiedilirecupprevcompl();
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // Only the first record for the worker is read; any further rows with the same
                // worker Id are ignored.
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
                        IdDatiEdiliLavoratore = temp.IdDatiEdiliLavoratore
                    };
                }
            }
            return tempDatiedilirecupprevcompl;

        }

        public bool AggiornaDatiRecPrevComp(Datiedilirecupprevcompl dato)
        {
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // Acts as an upsert: an unknown Id, including 0 for a new item, adds a fresh row
                // instead of failing.
                datiedilirecupprevcompl? temp = dblibreria.datiedilirecupprevcompl.FirstOrDefault(x => x.Id == dato.Id);
                if (temp == null)
                {
                    temp = new datiedilirecupprevcompl();
                    dblibreria.Add(temp);
                }
                // Properties are copied onto the tracked entity before saving, so the save writes
                // them to the existing or new row.
                GestioneDB.CopiaProprieta(dato, temp);
                bool result = GestioneDB.Salvadati(dblibreria);
                // The key is copied back only on a successful save, so a newly inserted item gets
                // bridator generated Id and later updates hit the same row.
                if (result)
                    dato.Id = temp.Id;
                return result;
            }
        }

        public bool CancellaDatiLavoroCantiere(Datiedilirecupprevcompl itemdacanc)
        {
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                datiedilirecupprevcompl? temp = dblibreria.datiedilirecupprevcompl.FirstOrDefault(z => z.Id == itemdacanc.Id);

                if (temp != null)
                {
                    dblibreria.Remove(temp);
                }

                // The save runs even when no row matched, so the result reflects the save call,
                // not whether anything was deleted.
                return (GestioneDB.Salvadati(dblibreria));
            }

        }

        public ObservableCollection<Dipendente> GetDipendenti(int idazienda, int mese, int anno)
        {
            ObservableCollection<Dipendente> ret = null;
            // When the company, month or year is zero, the method returns null rather than an
            // empty collection, so callers must check for null.
            if (anno != 0 && idazienda != 0 && mese != 0)
            {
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

        public ObservableCollection<AziendaEnte> GetEnti(int idazienda)
        {
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // Only company bodies linked to a construction fund are listed; rows with no fund
                // are left out.
                return new ObservableCollection<AziendaEnte>(dblibreria.aziendeenti.Where(aziendaenti => aziendaenti.IdAziende == idazienda && aziendaenti.IdCasseEdili != null).Select(aziendaenti => new Edilizia.Model.AziendaEnte
                {
                    Id = aziendaenti.Id,
                    Descrizione = aziendaenti.Descrizione,
                    CodiceCassa = aziendaenti.casseedili.CodiceCassa,
                    CodiceImpresa = aziendaenti.Matricola
                }));
            }
        }

        public ObservableCollection<Commessa> GetCantieri(int idazienda, int idente)
        {
            ObservableCollection<Commessa> ret = new ObservableCollection<Commessa>();
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // Worksites are filtered by both the company and the chosen fund body; the
                // description shown comes from the contract, not the worksite row.
                var query = dblibreria.aziendeappaltocommessa.Join(dblibreria.aziendeappalto, aziendeappaltocommessa => aziendeappaltocommessa.IdAziendaAppalto, aziendeappalto => aziendeappalto.Id, (aziendeappaltocommessa, aziendeappalto) => new { aziendeappaltocommessa, aziendeappalto }).Where(h => h.aziendeappalto.IdAzienda == idazienda && h.aziendeappaltocommessa.IdAziendeEnti == idente).Select(h => new { Id = h.aziendeappaltocommessa.Id, Descrizione = h.aziendeappalto.Descrizione });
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


            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                // The parameter is matched against the company-fund row Id, not the fund Id; the
                // fund Id is read through the join. With no match, FirstOrDefault yields 0.
                var c = dblibreria.aziendeenti.Join(dblibreria.casseedili, aziendeenti => aziendeenti.IdCasseEdili, casseedili => casseedili.Id, (aziendeenti, casseedili) => new { aziendeenti, casseedili }).Where(h => h.aziendeenti.Id == idcassa).Select(h => h.casseedili.Id).FirstOrDefault();
                int idcassaedile = c;
                // A code set for this studio and fund takes precedence; otherwise the studio's
                // general fund code is returned.
                studioedilizia? studioedilizia = dblibreria.studioedilizia.FirstOrDefault(x => x.IdCassaEdile == idcassaedile && x.IdStudioProfessionista == studio.Id);
                if (studioedilizia == null)
                    return studio.CodiceCassaEdile;
                else
                    return studioedilizia.Codice;
            }
        }

        public string GetTipoContratto(int idattivita)
        {
            string ret = string.Empty;
            using (LibreriaDBContext dblibreria = new LibreriaDBContext())
            {
                aziendeattivita? aziendeattivita = dblibreria.aziendeattivita.FirstOrDefault(x => x.Id == idattivita);
                // The contract type comes from the first contract linked to the activity.
                ret = aziendeattivita.aziendeattivitacontratti.First().contratti.TipoEdilizia;
            }

            return ret;
        }
    }
}
