/*
 * Facility record with an Id and a Descrizione capped by LunghezzaMax(50). Both setters raise
 * change notifications through the base class.
 */
using Libreria;
using System;

namespace EntitaAddebito.Model
{
    public class Strutturericettive:ZENRELORModel
    {
        #region Autonotify
        private Int32 id; public Int32 Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        private String descrizione;
        [LunghezzaMax(50)]
        public String Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        #endregion
    }
}
