/*
 * Builds the incentive report for one company over a month range of one year. The whole registry
 * is read into memory first. Then the monthly employee declaration rows for the company and period
 * are fetched, each with up to three incentive slots and a filtered set of tag amounts. Each slot
 * becomes an amount, and amounts that are not null or zero are added into one IncentiviStampa per
 * fiscal code, month, position and code. The result is a new collection sorted by name, month,
 * code and position.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using RiepilogoCosti.Model;
using Libreria.DataContext;
using LibreriaPaghe;
using Libreria;

namespace RiepilogoCosti.DataAccess
{
    public partial class RiepilogoCostiProvider
    {
        /// <summary>
        /// From riepilogoCosti only Azienda.Id, AnnoCorrente, DalMese and AlMese are read. DalMese
        /// and AlMese are inclusive bounds inside AnnoCorrente, so one call never spans two years.
        /// </summary>
        public ObservableCollection<IncentiviStampa> CaricaIncentivi(RiepilogoCosti.Model.RiepilogoCosti riepilogoCosti, RiepilogoCosti.VVModel.RiepilogoCostiVVM model)
        {
            var recordLista = new ObservableCollection<IncentiviStampa>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Raises the timeout to 600 seconds for the commands run on this context. The
                // registry load has no filter at all.
                DNROC.Database.SetCommandTimeout(600);
                // Only three columns are read. Every declaration row is then matched against this
                // in-memory list by fiscal code.
                var queryanagrafiche = DNROC.anagrafica.Select(Tana => new
                {
                    Tana.Id,
                    Tana.CodiceFiscale,
                    Tana.RagionprineVane
                }).ToList();

                // Rows are linked to the company through their aziendeenti record. Both month
                // bounds are inclusive, so DalMese 3 and AlMese 5 gives months 3, 4 and 5. Tags
                // keeps only the amounts of the listed codes, and the same set is offered to all
                // three slots.
                var queryuniemens = DNROC.uniemensdipendenti.Where(Tud => Tud.aziendeenti.aziende.Id == riepilogoCosti.Azienda.Id && Tud.Anno == riepilogoCosti.AnnoCorrente
                    && Tud.Mese >= riepilogoCosti.DalMese && Tud.Mese <= riepilogoCosti.AlMese).Select(Tud => new
                    {
                        Tud.CodiceFiscale,
                        Tud.Mese,
                        Posizione = Tud.aziendeenti.Matricola,
                        Causale = Tud.IncentivoTipo,
                        ImportoCorrente = Tud.IncentivoImporto,
                        ImportoArretrati = Tud.IncentivoArretrati,
                        Causale2 = Tud.IncentivoTipo2,
                        ImportoCorrente2 = Tud.IncentivoImporto2,
                        ImportoArretrati2 = Tud.IncentivoArretrati2,
                        Causale3 = Tud.IncentivoTipo3,
                        ImportoCorrente3 = Tud.IncentivoImporto3,
                        ImportoArretrati3 = Tud.IncentivoArretrati3,
                        Tags = Tud.uniemenstag.Where(Tudt => (Tudt.IdUniemensdipendenti == Tud.Id && 
                            (Tudt.Causale == "L700" || 
                            Tudt.Causale == "L702" || Tudt.Causale == "L704" || Tudt.Causale == "L705" || Tudt.Causale == "L706" || Tudt.Causale == "L708")))
                            .Select(Tudt => new { Tudt.Importo }),
                    }).ToList();

                // Each row is handled as three independent slots that share one find-or-create
                // step. A slot adds into an existing record whenever fiscal code, month, position
                // and code match, whether that record came from this row or an earlier one.
                foreach (var recordrlv in queryuniemens)
                {
                    // Takes the first registry entry with the same fiscal code. When none exists
                    // this is null, and any record created for the row gets the placeholder name.
                    var recordanagrafica = queryanagrafiche.FirstOrDefault(x => x.CodiceFiscale == recordrlv.CodiceFiscale);

                    // Slot one starts from its current and arrears values combined through
                    // AggiungiValore.
                    System.Decimal? importo = FunzioniNumeriche.AggiungiValore(recordrlv.ImportoCorrente, recordrlv.ImportoArretrati);
                    // Tag amounts join only when the slot code is accepted by
                    // Varie.IncentivoCompreso or is exactly ACAS or DESU. For any other code the
                    // slot counts only its own two amounts.
                    if (Varie.IncentivoCompreso(recordrlv.Causale) || recordrlv.Causale == "ACAS" || recordrlv.Causale == "DESU")
                    {
                        foreach(var T in recordrlv.Tags)
                        {
                            importo = FunzioniNumeriche.AggiungiValore(importo, T.Importo);
                        }
                    }
                    // When IsNullOrZero flags the amount, no record is created or touched. A slot
                    // with nothing to report leaves no line.
                    if (!FunzioniNumeriche.IsNullOrZero(importo))
                    {
                        // The key is fiscal code, month, position and code; the registry name is
                        // not part of it.
                        var recStampa = recordLista.FirstOrDefault(z =>
                            z.CodiceFiscale == recordrlv.CodiceFiscale
                            && z.Mese == recordrlv.Mese
                            && z.Posizione == recordrlv.Posizione
                            && z.Causale == recordrlv.Causale);
                        if (recStampa == null)
                        {
                            // A record is created only on the first hit for a key. Its name comes
                            // from the registry, or the placeholder text when the entry is
                            // missing.
                            recStampa = new IncentiviStampa();
                            recStampa.CodiceFiscale = recordrlv.CodiceFiscale;
                            if (recordanagrafica != null) recStampa.RagionprineVane = recordanagrafica.RagionprineVane;
                            else recStampa.RagionprineVane = "<-- ANAGRAFICA INESISTENTE -->";
                            recStampa.Mese = recordrlv.Mese;
                            recStampa.Posizione = recordrlv.Posizione;
                            recStampa.Causale = recordrlv.Causale;
                            recordLista.Add(recStampa);
                        }
                        // Adds into the running total, so repeated keys accumulate rather than
                        // overwrite.
                        recStampa.Importo = FunzioniNumeriche.AggiungiValore(recStampa.Importo, importo);
                    }

                    // Slot two repeats the slot one rule with bridator own code and amounts. The same
                    // tags are added again if this code also qualifies, so one tag total can count
                    // under more than one code.
                    importo = FunzioniNumeriche.AggiungiValore(recordrlv.ImportoCorrente2, recordrlv.ImportoArretrati2);
                    if (Varie.IncentivoCompreso(recordrlv.Causale2) || recordrlv.Causale2 == "ACAS" || recordrlv.Causale2 == "DESU")
                    {
                        foreach (var T in recordrlv.Tags)
                        {
                            importo = FunzioniNumeriche.AggiungiValore(importo, T.Importo);
                        }
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(importo))
                    {
                        // Uses the same key as slot one but with Causale2. If slot one and slot
                        // two of a row carry the same code, both amounts end in one record.
                        var recStampa = recordLista.FirstOrDefault(z =>
                            z.CodiceFiscale == recordrlv.CodiceFiscale
                            && z.Mese == recordrlv.Mese
                            && z.Posizione == recordrlv.Posizione
                            && z.Causale == recordrlv.Causale2);
                        if (recStampa == null)
                        {
                            recStampa = new IncentiviStampa();
                            recStampa.CodiceFiscale = recordrlv.CodiceFiscale;
                            if (recordanagrafica != null) recStampa.RagionprineVane = recordanagrafica.RagionprineVane;
                            else recStampa.RagionprineVane = "<-- ANAGRAFICA INESISTENTE -->";
                            recStampa.Mese = recordrlv.Mese;
                            recStampa.Posizione = recordrlv.Posizione;
                            recStampa.Causale = recordrlv.Causale2;
                            recordLista.Add(recStampa);
                        }
                        recStampa.Importo = FunzioniNumeriche.AggiungiValore(recStampa.Importo, importo);
                    }

                    // Slot three follows the same rule with Causale3 and its own current and
                    // arrears values. The shared tag amounts may be added here too.
                    importo = FunzioniNumeriche.AggiungiValore(recordrlv.ImportoCorrente3, recordrlv.ImportoArretrati3);
                    if (Varie.IncentivoCompreso(recordrlv.Causale3) || recordrlv.Causale3 == "ACAS" || recordrlv.Causale3 == "DESU")
                    {
                        foreach (var T in recordrlv.Tags)
                        {
                            importo = FunzioniNumeriche.AggiungiValore(importo, T.Importo);
                        }
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(importo))
                    {
                        var recStampa = recordLista.FirstOrDefault(z =>
                            z.CodiceFiscale == recordrlv.CodiceFiscale
                            && z.Mese == recordrlv.Mese
                            && z.Posizione == recordrlv.Posizione
                            && z.Causale == recordrlv.Causale3);
                        if (recStampa == null)
                        {
                            recStampa = new IncentiviStampa();
                            recStampa.CodiceFiscale = recordrlv.CodiceFiscale;
                            if (recordanagrafica != null) recStampa.RagionprineVane = recordanagrafica.RagionprineVane;
                            else recStampa.RagionprineVane = "<-- ANAGRAFICA INESISTENTE -->";
                            recStampa.Mese = recordrlv.Mese;
                            recStampa.Posizione = recordrlv.Posizione;
                            recStampa.Causale = recordrlv.Causale3;
                            recordLista.Add(recStampa);
                        }
                        recStampa.Importo = FunzioniNumeriche.AggiungiValore(recStampa.Importo, importo);
                    }
                }
            }

            // Builds a fresh sorted collection. Equal names are ordered by month, then code, then
            // position, and the placeholder text sorts like any other name.
            var recordListaOrdinata = new ObservableCollection<IncentiviStampa>(recordLista.OrderBy(x => x.RagionprineVane).ThenBy(x => x.Mese).ThenBy(x => x.Causale).ThenBy(x => x.Posizione));
            return recordListaOrdinata;
        }
    }
}
