/*
 * Holds one link between a service and a department, with an optional price. Its setters store the
 * value and call the base OnPropertyChanged with the property name. Servizi keeps a collection of
 * these in its Reparti property.
 */
using System;
using Libreria;

namespace SchedeNotifica.Model
{
    public class Servizireparti : ZENRELORModel
    {
        Int32 id;
        Int32 idstrutturaricettiva;
        Int32 idreparto;
        /// <summary>
        /// Nullable, so a link with no price of its own is null, which stays distinct from a price
        /// of 0.
        /// </summary>
        Decimal? prezzo;
        Int32 idservizio;
      
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }
        public Int32 IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                base.OnPropertyChanged("IdStrutturaRicettiva");
            }
        }  
        public Int32 IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                base.OnPropertyChanged("IdReparto");
            }
        }  
        public Decimal? Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                base.OnPropertyChanged("Prezzo");
            }
        } 
        public Int32 IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                base.OnPropertyChanged("IdServizio");
            }
        } 
   }
}
