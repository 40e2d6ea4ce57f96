/*
 * Reads and writes the single row with Id 1 of the dgmagazzino table by copying its eleven charge
 * columns to and from the Dgmagazzino model used by the screen. Each method opens its own
 * LibreriaDBContext in a using block, so no entity is kept between a read and a later save. The
 * save therefore fetches the row again and copies the values onto it. Both methods create the row
 * when it is missing, so whichever runs first on an empty table inserts it.
 */
using System.Linq;
using Libreria.DataContext;
using SpeseBancarie.Model;
 
namespace SpeseBancarie.DataAccess
{
    public class SpeseBancarieProvider
    {
        public SpeseBancarieProvider()
        {
        }

        private void CaricaDati()
        {
            
        }

        /// <summary>
        /// Returns a new Dgmagazzino filled from row 1. Its Id stays 0 because only the charge
        /// fields are copied, and Aggiorna always targets Id 1 regardless.
        /// </summary>
        public Dgmagazzino GetSpeseBancarie()
        {
            Dgmagazzino migrazione = new Dgmagazzino();
            Libreria.Model.dgmagazzino itemdgmagazzino = null;
            using (var db = new LibreriaDBContext())
            {
                itemdgmagazzino = db.dgmagazzino.FirstOrDefault(x => x.Id == 1);
                // On an empty table a blank row with Id 1 is added and saved. The caller then gets
                // an object whose values are all null, so the screen opens with empty fields. The
                // save result does not change what is returned.
                if (itemdgmagazzino == null)
                {
                    itemdgmagazzino = new Libreria.Model.dgmagazzino();
                    itemdgmagazzino.Id = 1; 
                    db.dgmagazzino.Add(itemdgmagazzino);
                    bool esito = Libreria.GestioneDB.Salvadati(db);
                    return migrazione;
                }
                            
                // Values are copied one by one instead of returning the entity, so the object
                // handed to the screen is separate from the context disposed at the end of this
                // block.
                migrazione.SpeseRBScaglione01 = itemdgmagazzino.SpeseRBScaglione01;
                migrazione.SpeseRBScaglione02 = itemdgmagazzino.SpeseRBScaglione02;
                migrazione.SpeseRBScaglione03 = itemdgmagazzino.SpeseRBScaglione03;
                migrazione.SpeseRBSpese01 = itemdgmagazzino.SpeseRBSpese01;
                migrazione.SpeseRBSpese02 = itemdgmagazzino.SpeseRBSpese02;
                migrazione.SpeseRBSpese03 = itemdgmagazzino.SpeseRBSpese03;
                migrazione.SpeseRBStessaBanca = itemdgmagazzino.SpeseRBStessaBanca;
                migrazione.SpeseRBAltraBanca = itemdgmagazzino.SpeseRBAltraBanca;
                migrazione.SpeseRIDStessaBanca = itemdgmagazzino.SpeseRIDStessaBanca;
                migrazione.SpeseRIDAltraBanca = itemdgmagazzino.SpeseRIDAltraBanca;
                migrazione.SpeseTR = itemdgmagazzino.SpeseTR;

            }

            return migrazione;
        }

        /// <summary>
        /// Writes every charge field of itemdarec onto row 1, overwriting all eleven columns, with
        /// null where a field is empty. It returns the outcome of Libreria.GestioneDB.Salvadati.
        /// itemdarec must not be null, since each field is read from it.
        /// </summary>
        public bool Aggiorna(Dgmagazzino itemdarec)
        {
            using (var db = new LibreriaDBContext())
            {
                Libreria.Model.dgmagazzino itemdgmagazzino = null;
                bool NuovoRecord = false;

                itemdgmagazzino = db.dgmagazzino.FirstOrDefault(z => z.Id == 1);
                if (itemdgmagazzino == null)
                {
                    itemdgmagazzino = new Libreria.Model.dgmagazzino();
                    itemdgmagazzino.Id = 1; 
                    NuovoRecord = true;
                }

                itemdgmagazzino.SpeseRBScaglione01 = itemdarec.SpeseRBScaglione01;
                itemdgmagazzino.SpeseRBScaglione02 = itemdarec.SpeseRBScaglione02;
                itemdgmagazzino.SpeseRBScaglione03 = itemdarec.SpeseRBScaglione03;
                itemdgmagazzino.SpeseRBSpese01 = itemdarec.SpeseRBSpese01;
                itemdgmagazzino.SpeseRBSpese02 = itemdarec.SpeseRBSpese02;
                itemdgmagazzino.SpeseRBSpese03 = itemdarec.SpeseRBSpese03;
                itemdgmagazzino.SpeseRBStessaBanca = itemdarec.SpeseRBStessaBanca;
                itemdgmagazzino.SpeseRBAltraBanca = itemdarec.SpeseRBAltraBanca;
                itemdgmagazzino.SpeseRIDStessaBanca = itemdarec.SpeseRIDStessaBanca;
                itemdgmagazzino.SpeseRIDAltraBanca = itemdarec.SpeseRIDAltraBanca;
                itemdgmagazzino.SpeseTR = itemdarec.SpeseTR;

                // Add is called only when the lookup found nothing, and only after the fields are
                // set. An existing row came from this same context, so assigning its properties is
                // enough before saving.
                if (NuovoRecord) db.dgmagazzino.Add(itemdgmagazzino);
                
                bool esito = Libreria.GestioneDB.Salvadati(db);
                return esito;
            }
        }

        
    }
}
