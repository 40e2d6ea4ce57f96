/*
 * Loads F24 codes and the type table into observable collections, and saves single codes back to
 * the database. CaricaDati fills LTipo first so that each code's DescrizioneTipo can be looked up
 * from its Tipo. Aggiorna writes one code per call in its own context.
 */
using CodiciF24.Model;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using Tabelle = Libreria.GestioneTabelle.Tabelle;

namespace CodiciF24.DataAccess
{
    public class CodiciF24Provider
    {
        /// <summary>
        /// CaricaDati replaces this with a new instance each time, so anyone holding the old
        /// reference must read it again after a reload.
        /// </summary>
        public ObservableCollection<CodiciF24.Model.CodiciF24> LCodiciF24 = new ObservableCollection<CodiciF24.Model.CodiciF24>();
        public ObservableCollection<Tabelle> LTipo = new ObservableCollection<Tabelle>();
        #region "Costruttori"
        public CodiciF24Provider()
        {
            CaricaDati();
        }
        #endregion

        #region Carica Dati
        internal void CaricaDati()
        {

            LTipo = GestoreTabelle.GetTabelle(23);
            // A blank entry with Id 0. The view model's filter treats a type with Id 0 as no type
            // filter.
            LTipo.Add(new Tabelle() { Id = 0, Descrizione = "" });
            LCodiciF24 = Libreria.GestioneDB.CaricaDatiFiles<CodiciF24.Model.CodiciF24, tabf24>();
            foreach (CodiciF24.Model.CodiciF24 codF24 in LCodiciF24)
            {
                codF24.DescrizioneTipo = LTipo.FirstOrDefault(z => z.Id == codF24.Tipo).Descrizione;
            }
            
        }
        #endregion
        #region Aggiorna
        /// <summary>
        /// Saves one code in bridator own context: updates the row with the same Codice or inserts a new
        /// one, committing at once.
        /// </summary>
        internal void Aggiorna(CodiciF24.Model.CodiciF24 itemdarec)
        {
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                bool NewRow = false;
                // Rows are matched by Codice only, so saving the same code twice updates one row
                // and never adds a second.
                tabf24 dadb = ctx.tabf24.FirstOrDefault(x => x.Codice == itemdarec.Codice);
                if (dadb == null) { dadb = new tabf24(); NewRow = true; }

                Libreria.GestioneDB.CopiaProprieta(itemdarec, dadb);

                dadb.Codice = itemdarec.Codice;


                if (NewRow) ctx.tabf24.Add(dadb);

                Libreria.GestioneDB.Salvadati(ctx);
            }
        }
        #endregion
    }
}
