using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using TipiMaggiorazione.Model;

namespace TipiMaggiorazione.DataAccess
{
    /// <summary>
    /// Classe che gestisce la lettura e il salvataggio dei tipi maggiorazione su database
    /// </summary>
    public class TipiMaggiorazioneProvider
    {
        #region ATTRIBUTI
        /// <summary>
        /// Campo lista elenco tipi maggiorazione, viene istanziato nella dichiarazione (new () )
        /// </summary>
        private ObservableCollection<Model.TipiMaggiorazione> listaTipiMaggiorazione = new ObservableCollection<Model.TipiMaggiorazione>();
        #endregion

        #region COSTRUTTORI
        public TipiMaggiorazioneProvider()
        {
            //una modella fa riferimento al provider per aggiornare e cancellare dati
        }
        #endregion

        #region FUNZIONI PRIVATE

        //metodo CaricaDati per riempire la lista
        private void CaricaDati()
        {
            //cancello dati lista (lista elle properties: ListaTipiMaggiorazione)
            listaTipiMaggiorazione.Clear();

            // A fresh context per call, so nothing tracked carries over between loading and
            // saving.
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                
                //ogni riga visualizzata su visionedati verrà creata da un oggetto
                foreach (Libreria.Model.tipimaggiorazione par in ctx.tipimaggiorazione)
                {
                    //creo item
                    Model.TipiMaggiorazione primariga = new Model.TipiMaggiorazione();
                    // Assigning through the properties overwrites the constructor defaults and
                    // raises PropertyChanged for each field.
                    primariga.Id = par.Id;                   
                    primariga.Tipo = par.Tipo;
                    primariga.Descrizione = par.Descrizione;                   
                    //lo aggiungo alla lista
                    listaTipiMaggiorazione.Add(primariga);
                }
            }
        }
        #endregion

        #region FUNZIONI PUBBLICHE
        /// <summary>
        /// Restituisce la lista dei tipi maggiorazione già provvista di items
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<Model.TipiMaggiorazione> GetTipiMaggiorazione()
        {
            // The same collection instance is cleared and refilled, so every holder of it sees the
            // reload, and all earlier row objects are dropped from it.
            CaricaDati();
            return listaTipiMaggiorazione;
        }

        /// <summary>
        /// Aggiorna database
        /// </summary>
        /// <param name="itemdarec">Oggetto da riceve da controllare o inserire</param>
        public bool Aggiorna(Model.TipiMaggiorazione itemdarec, bool nuovo)
        {
            //istanzio contesto Entity
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.tipimaggiorazione rec = null;

                // nuovo alone chooses insert or update. On insert, the Id of itemdarec is never
                // read.
                if (nuovo)
                {
                    //istanzio nuova variabile per aggiornament
                    rec = new Libreria.Model.tipimaggiorazione();
                }
                else
                    //linqrichiesta di tornare item se item.Id di db == iteritempassato.Id (itemdarec)
                    rec = ctx.tipimaggiorazione.FirstOrDefault(z => z.Id == itemdarec.Id);
                
                // The same field copy serves both paths. Id is not copied to the record.
                rec.Tipo = itemdarec.Tipo;
                rec.Descrizione = itemdarec.Descrizione;

                //nuovo solo da variabile pubblica
                if (nuovo) ctx.tipimaggiorazione.Add(rec);

                bool esito = Libreria.GestioneDB.Salvadati(ctx);
                // rec.Id is read after Salvadati, so any key set while saving reaches the item. On
                // update it is the same Id that was searched for.
                if (esito) itemdarec.Id = rec.Id;
                return esito;
            }
        }

        /// <summary>
        /// Cancella il item da database
        /// </summary>
        /// <param name="itemdacanc">item del database da cancellare</param>
        /// <returns></returns>
        public bool Cancella(Model.TipiMaggiorazione itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                //linq richiesta di tornare il primo item se id presente su db == item passato 
                //item da dare in remove a dati
                Libreria.Model.tipimaggiorazione rec = ctx.tipimaggiorazione.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // When no row has that Id, nothing is removed, and the result of saving with no
                // changes is returned.
                if (rec != null)
                {
                    //remove se record presente in cancellare x dati sorg
                    ctx.Remove(rec);
                }
                return Libreria.GestioneDB.Salvadati(ctx);
            }

        }         
        
        #endregion

    }
}
