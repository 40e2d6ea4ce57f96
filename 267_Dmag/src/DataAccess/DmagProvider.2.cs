using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli.Common;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.ObjectFormatting;
using Libreria.Utils;
using LibreriaPaghe.DataAccess;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using Dmag.Model;
using anagrafica = Libreria.Model.anagrafica;
using Dmag.Utils;
using Anagrafica.DataAccess;
using Libreria.Service.Anagrafica;
using System.Windows;

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        #region Metodi Private
        /// <summary>
        /// Builds one Studio per studio row, each with bridator professionals copied from the included
        /// rows; the context is disposed before returning, so the result holds plain copies only.
        /// </summary>
        private ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Model.Studio> Result = new ObservableCollection<Model.Studio>();

            Result.Clear();
            using (var dbContext = new LibreriaDBContext())
            {
                // Both navigation levels are included so that reading l.anagrafica and
                // p.anagrafica after loading does not depend on lazy loading inside the loop.
                foreach (var l in (dbContext.studio.Include("studioprofessionisti").Include("anagrafica").Include("studioprofessionisti.anagrafica")))
                {
                    Studio Studio = new Studio();

                    Studio.Id = l.Id;
                    Studio.RagionprineVane = l.anagrafica.RagionprineVane;
                    Studio.Professionista = new ObservableCollection<Professionista>();

                    foreach (var p in l.studioprofessionisti)
                    {
                        Professionista Professionista = new Professionista()
                        {
                            Id = p.Id,
                            RagionprineVane = p.anagrafica.RagionprineVane,
                            CodiceFiscale = p.anagrafica.CodiceFiscale,
                            TipoProfessionista = p.TipoProfessionista,
                        };

                        Studio.Professionista.Add(Professionista);
                    }

                    Result.Add(Studio);
                }
            }

            return Result;
        }

        private ObservableCollection<SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return GestioneDB.CaricaDati<SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>();
        }
        #endregion

        #region Metodi Pubblici
        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            // Table 8 is the address types table.
            return GestoreTabelle.GetTabelle(8);
        }
        #endregion

        private ObservableCollection<int> GetAziendeAttivita(int idazienda, int idaziendaente)
        {
            ObservableCollection<int> Result = new ObservableCollection<int>();

            using (var dbContext = new LibreriaDBContext())
            {
                // Filters on IdAziende keep only this company's activities; the inner projection
                // keeps only links whose IdAziendeEnti matches idaziendaente, so an activity with
                // no link to that body yields an empty sequence.
                var attivita = dbContext.aziendeattivita
                    .Select(c => new
                    {
                        c.Id,
                        c.IdAziende,
                        AziendeAttivitaEnti = c.aziendeattivitaenti
                            .Select(z => new { z.IdAziendeEnti })
                            .Where(z => z.IdAziendeEnti == idaziendaente)
                    })
                    .Where(z => z.IdAziende == idazienda);

                foreach (var a in attivita)
                {
                    // An activity is returned only when at least one link to the given body
                    // exists; with no match the result is an empty collection, never null.
                    if (a.AziendeAttivitaEnti.Count() > 0)
                        Result.Add(a.Id);
                }
            }

            return Result;
        }
    }
}
