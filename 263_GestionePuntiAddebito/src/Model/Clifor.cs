/*
 * Wraps an Anagrafica object with an id, an optional htlTipoCliente code and its description. Each
 * setter raises a property-change notification, except for IdSettoreAttivita.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Clifor : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Anagrafica anagrafica;

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }

        /// <summary>
        /// Nullable, so a missing type code stays distinct from 0. DescrizioneTipoCliente is set
        /// separately and is not derived from this value.
        /// </summary>
        private Int32? htltipocliente;

        public Int32? htlTipoCliente
        {
            get { return htltipocliente; }
            set { htltipocliente = value; OnPropertyChanged("htlTipoCliente"); }
        }

        private String descrizionetipocliente;

        public String DescrizioneTipoCliente
        {
            get { return descrizionetipocliente; }
            set { descrizionetipocliente = value; OnPropertyChanged("DescrizioneTipoCliente"); }
        }

        /// <summary>
        /// Auto-property with no change notification, so bound views are not told when it changes.
        /// </summary>
        public Int16? IdSettoreAttivita { get; set; }
    }
}
