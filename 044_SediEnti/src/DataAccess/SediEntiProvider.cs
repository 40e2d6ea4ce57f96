/*
 * Loads every office record from the database into an in-memory list once, at construction, and
 * serves copies of that list to callers. While loading, it fills in each linked municipality's
 * cadastral code, name and province code. The GetSediEnti overloads set the body filter kept in
 * entefiltro. FiltraSedi and GetSede then search only within the last filter set, so the order of
 * calls decides which body's offices they see. AggSediInps writes a new record straight to the
 * database through its own context.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace SediEnti.DataAccess
{
    public class SediEntiProvider
    {
        /// <summary>
        /// Cache filled once by the constructor. Readers get new collections built from it, so
        /// clearing or replacing a returned collection leaves this list intact, though the item
        /// objects themselves are shared.
        /// </summary>
        private ObservableCollection<SediEnti.Model.SediEnti> listaSediEnti;
        ObservableCollection<Tabelle> listaEnti;
        /// <summary>
        /// Body code set by the last GetSediEnti call; an empty string means offices of every body
        /// are returned.
        /// </summary>
        private string entefiltro = string.Empty;

        public SediEntiProvider() {
            listaSediEnti = new ObservableCollection<SediEnti.Model.SediEnti>();
            // Bodies list loaded once through GestoreTabelle in numeric order and handed out as
            // the same instance by GetEnti.
            listaEnti = GestoreTabelle.GetTabelle(24, OrdineTabelle.Numerico);

            using (LibreriaFilesContext db = new LibreriaFilesContext()) {
                // Provinces are read into memory once so each municipality's province code is
                // found with a list lookup instead of a query per office.
                var listaprovince = db.province.ToList();
                foreach (var item in db.sedienti.Include("comuni")) {
                    SediEnti.Model.SediEnti se = new SediEnti.Model.SediEnti();
                    se.Id = item.Id;
                    se.Codice = item.Codice;
                    se.Descrizione = item.Descrizione;
                    se.CodiceEnte = item.CodiceEnte;
                    // Offices without a linked municipality keep IdComune, DescrizioneComune and
                    // ProvinciaComune null; the Comune branch of FiltraSedi skips them.
                    if (item.comuni != null) {
                        se.IdComune = item.comuni.CodiceCatastale;
                        se.DescrizioneComune = item.comuni.Descrizione;
                        se.ProvinciaComune = listaprovince.FirstOrDefault(x => x.Id == item.comuni.IdProvince).CodiceAuto;
                    }
                    se.Indirizzo = item.Indirizzo;
                    listaSediEnti.Add(se);
                }
            }
        }

        private ObservableCollection<SediEnti.Model.SediEnti> getSediEnti() {
            ObservableCollection<SediEnti.Model.SediEnti> ricevi = new ObservableCollection<SediEnti.Model.SediEnti>();
            // For example, with entefiltro "01" only offices whose CodiceEnte equals "01" exactly
            // are copied.
            if (String.IsNullOrEmpty(entefiltro))
                ricevi = new ObservableCollection<SediEnti.Model.SediEnti>(listaSediEnti);
            else
                ricevi = new ObservableCollection<SediEnti.Model.SediEnti>(listaSediEnti.Where(x=>x.CodiceEnte==entefiltro));

            return ricevi;
        }

        public ObservableCollection<SediEnti.Model.SediEnti> GetSediEnti() {
            entefiltro = string.Empty;
            return getSediEnti();
        }
        public ObservableCollection<SediEnti.Model.SediEnti> GetSediEnti(string CodiceEnte) {
            entefiltro = CodiceEnte;
            return getSediEnti();
        }
        

        public ObservableCollection<Tabelle> GetEnti() {
            return listaEnti;
        }

        /// <summary>
        /// Matches with string.Contains, which is case-sensitive, so "Roma" does not match "ROMA".
        /// An unrecognised field name returns the body-filtered list unchanged.
        /// </summary>
        public ObservableCollection<SediEnti.Model.SediEnti> FiltraSedi(string filtro, string camporicerca) {
            ObservableCollection<SediEnti.Model.SediEnti> ricevi = getSediEnti();
            switch (camporicerca) {
                case "Codice":
                    ricevi = new ObservableCollection<SediEnti.Model.SediEnti>(ricevi.Where(x => x.Codice.Contains(filtro)));
                    break;
                case "Descrizione":
                    ricevi = new ObservableCollection<SediEnti.Model.SediEnti>(ricevi.Where(x => x.Descrizione.Contains(filtro)));
                    break;
                case "Comune":
                    ricevi = new ObservableCollection<SediEnti.Model.SediEnti>(ricevi.Where(x => x.DescrizioneComune != null && x.DescrizioneComune.Contains(filtro)));
                    break;
            }

            return ricevi;
        }

        /// <summary>
        /// Uses exact, case-sensitive equality on the chosen field within the current body filter.
        /// Returns the first match, or null when nothing matches or the field name is unknown.
        /// </summary>
        public SediEnti.Model.SediEnti GetSede(string filtro, string camporicerca) {
            SediEnti.Model.SediEnti ricevi = null;
            ObservableCollection<SediEnti.Model.SediEnti> listasedienti = getSediEnti();
            switch (camporicerca) {
                case "Codice":
                    ricevi = listasedienti.FirstOrDefault(x => x.Codice == filtro);
                    break;
                case "Descrizione":
                    ricevi = listasedienti.FirstOrDefault(x => x.Descrizione == filtro);
                    break;
                case "Comune":                    
                    ricevi = listasedienti.FirstOrDefault(x => x.DescrizioneComune == filtro);
                    break;
            }

            return ricevi;
        }

        /// <summary>
        /// Copies the model's properties into a new database entity and saves it at once with its
        /// own context.
        /// </summary>
        internal void AggSediInps(SediEnti.Model.SediEnti sede) {
            using (LibreriaFilesContext db = new LibreriaFilesContext()) {
                sedienti se = new sedienti();
                Libreria.GestioneDB.CopiaProprieta(sede, se);
                db.sedienti.Add(se);
                db.SaveChanges();
            }

        }
    }
}
