/*
 * Loads lookup and master data for this module from the database and exposes it as observable
 * collections. The constructor fills two cached collections, states from GestoreTabelle and event
 * types from the database context, and marks the CO state as selected. GetStati and GetTipiEventi
 * then return those same instances. GetStrutture and GetSale query again on every call, each
 * opening its own short-lived context.
 */
using Libreria;
using Libreria.Controlli;
using Libreria.DataContext;
using Libreria.GestioneDati;
using Libreria.GestioneStampe;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.Utilita;
using LibreriaHotel.ModelloPasto;
using LibreriaHotel.Pulizia;
using LibreriaModelStampe;
using LibreriaPDF.Modello;
using MatrimoniEventi.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {
        #region VARIABILI
        /// <summary>
        /// Starts empty but is replaced in the constructor by the collection from GestoreTabelle.
        /// GetStati returns this exact instance, so selection changes made by any caller are seen
        /// by every other caller.
        /// </summary>
        private ObservableCollection<Tabelle> stati = new ObservableCollection<Tabelle>();
        private ObservableCollection<Tabelle> tipieventi;
        public LibreriaHotel.Model.Obvitix obvitix = LibreriaHotel.VarieHotel.GetObviTix();
        public List<String> partitesto;



        #endregion

        #region COSTRUTTORE
        public MatrimoniEventiProvider()
        {
            stati = GestoreTabelle.GetTabelle("STATOMATRIM");
            tipieventi = CaricaTipiEventi();
            // Sets Selezionato on the first entry whose Codice is CO, so that state starts
            // selected in the collection handed out by GetStati.
            stati.Where(x => x.Codice == "CO").FirstOrDefault().Selezionato = true;
        }

        #endregion

        /// <summary>
        /// Projects each row into a Tabelle with Id, Codice and Descrizione. The
        /// ObservableCollection constructor runs the query before the using block disposes the
        /// context, which matters because a deferred query could not run afterwards.
        /// </summary>
        private ObservableCollection<Tabelle> CaricaTipiEventi()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                return new ObservableCollection<Tabelle>(context.matrimonitipieventi.Select(items =>
                                                              new Tabelle()
                                                              {
                                                                  Id = items.Id,
                                                                  Codice = items.Codice,
                                                                  Descrizione = items.Descrizione
                                                              }));
            }
        }



        public ObservableCollection<StrutturaRicettiva> GetStrutture()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The company and activity codes come through the aziende and aziendeattivita
                // navigation properties, which EF translates into joins within the same query.
                return new ObservableCollection<StrutturaRicettiva>(context.strutturericettive.Select(strutture =>
                                                              new StrutturaRicettiva()
                                                              {
                                                                  Id = strutture.Id,
                                                                  Descrizione = strutture.Descrizione,
                                                                  CodiceAzienda = strutture.aziende.Codice,
                                                                  CodiceAttivita = strutture.aziendeattivita.Codice,
                                                                  TipoStampaCorrispettivi = strutture.TipoStampaCorrispettivi
                                                              }));
            }
        }


        public ObservableCollection<Sala> GetSale(int idstruttura)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Keeps only resources whose tipology has Tipo R and that belong to the given
                // structure. An id with no matching rows yields an empty collection.
                return new ObservableCollection<Sala>(from sala in context.risorse
                                                      join tipologia in context.tipologierisorse on sala.IdTipologieRisorse equals tipologia.Id
                                                      where tipologia.Tipo == "R" && sala.IdStrutturaRicettiva == idstruttura
                                                      select new Sala() { Id = sala.Id, Codice = sala.Codice, Descrizione = sala.Descrizione });
            }
        }




        #region ENTITYFRAMEWORK

        internal ObservableCollection<Tabelle> GetStati()
        {
            return stati;
        }

        /// <summary>
        /// Returns the collection loaded once in the constructor without reloading it, so event
        /// types added to the database later appear only in a new provider.
        /// </summary>
        internal ObservableCollection<Tabelle> GetTipiEventi()
        {
            return tipieventi;
        }

        #endregion
    }
}
