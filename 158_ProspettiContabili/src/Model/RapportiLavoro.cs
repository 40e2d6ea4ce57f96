/*
 * Models an employment relationship with an int Id, the person's Anagrafica record from
 * GestioneAnagrafica.Model, and a hiring progressive number. Each setter stores its value and
 * calls OnPropertyChanged.
 */
using GestioneAnagrafica.Model;
using Libreria;

namespace ProspettiContabili.Model
{
    /// <summary>
    /// Model per la classe RapportiLavoro
    /// </summary>
    public class RapportiLavoro:ZENRELORModel
    {
        int id;
        Anagrafica anagrafica;
        /// <summary>
        /// ProgressivoAssunzione is a plain int that defaults to 0, so an unset value and an
        /// explicit 0 look the same. Anagrafica stays null until it is assigned.
        /// </summary>
        int progressivoassunzione;

        /// <summary>
        /// Identificativo
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public Anagrafica Anagrafica
        {
            get
            {
                return anagrafica;
            }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        public int ProgressivoAssunzione
        {
            get
            {
                return progressivoassunzione;
            }
            set
            {
                progressivoassunzione = value;
                OnPropertyChanged("ProgressivoAssunzione");
            }
        }
    }
}
