/*
 * Holds one named selection tied to a contract, with each property stored and then announced by
 * name. IdContratto is a plain Int32 that reads 0 when unset, while IdSelezione and Mese are
 * Int32? and can stay null.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Vocipagaselezioni : ZENRELORModel
    {
        private Int32 id;
        private Int32 idcontratto;
        private String descrizione;
        private Int32? idselezione;
        private String tipo;
        private Int32? mese;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdContratto
        {
            get { return idcontratto; }
            set { idcontratto = value; OnPropertyChanged("IdContratto"); }
        }

        [LunghezzaMax(30)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public Int32? IdSelezione
        {
            get { return idselezione; }
            set { idselezione = value; OnPropertyChanged("IdSelezione"); }
        }

        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        /// <summary>
        /// Mese is an unrestricted Int32?; nothing here keeps it within the months of a year, so 0
        /// or 13 is stored as given.
        /// </summary>
        public Int32? Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }
    }

}
