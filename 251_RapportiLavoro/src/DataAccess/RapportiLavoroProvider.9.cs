/*
 * Flags employment relationships lacking a prior-year income record as awaiting ANF documentation,
 * and lists pay items not tied to a contract; each method uses its own short-lived database
 * context.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaPaghe.Dipendente;
using Libreria.DataContext;
using Libreria.Libreria;
using Libreria.Model;
using Libreria.Pagamenti;
using Libreria.Strutture;
using Libreria.Extentions;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        internal void BloccaANF(int? idazienda, int anno)
        {
            DateTime datafineanno = new DateTime(anno, 12, 31);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Since && binds tighter than ||, Stato must be "F" only when a termination date
                // exists, and that date must fall on or after the last day of anno.
                var lsc = ctx.rapportilavoro.Join(ctx.anagrafica, rapportilavoro => rapportilavoro.IdAnagrafica, anagrafica => anagrafica.Id, (rapportilavoro, anagrafica) => new { rapportilavoro, anagrafica }).Where(h => h.rapportilavoro.DataLicenziamento == null || h.rapportilavoro.DataLicenziamento >= datafineanno && h.rapportilavoro.Stato == "F").Select(s => new { s.rapportilavoro, s.anagrafica.anagraficaredditi });
                // A null idazienda keeps every company.
                if (idazienda != null)
                    lsc = lsc.Where(x => x.rapportilavoro.IdAzienda == idazienda);
                foreach (var rapporto in lsc)
                {
                    // For anno 2024 only an income row with Anno 2023 counts; the flag is only
                    // ever set here, never cleared.
                    if (rapporto.anagraficaredditi == null || rapporto.anagraficaredditi.FirstOrDefault(x => x.Anno == anno - 1) == null)
                    {
                        rapporto.rapportilavoro.swAttesaDocumentazioneAnf = true;
                    }
                }
                // Saves through the context that tracks the loaded entities, before it is
                // disposed.
                Libreria.GestioneDB.Salvadati(ctx);
            }
        }

        public ObservableCollection<RapportiLavoro.Model.Vocipaga> GetVociPaga()
        {
            ObservableCollection<RapportiLavoro.Model.Vocipaga> result = new ObservableCollection<RapportiLavoro.Model.Vocipaga>();

            using (LibreriaDBContext _db = new LibreriaDBContext())
            {
                // Only Id, Codice and Descrizione are copied.
                foreach (vocipaga itemvocipaga in _db.vocipaga.Where(x => x.IdContratto == null))
                {
                    result.Add(new RapportiLavoro.Model.Vocipaga() { Id = itemvocipaga.Id, Codice = itemvocipaga.Codice, Descrizione = itemvocipaga.Descrizione });
                }
                return result;
            }
        }
    }
}
