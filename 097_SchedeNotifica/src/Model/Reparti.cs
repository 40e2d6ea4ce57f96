/*
 * Holds one department record as bindable properties; each setter stores the value and calls the
 * base OnPropertyChanged with the property's name. Nothing here validates the values.
 */
using System;
using Libreria;

namespace SchedeNotifica.Model
{
    public class Reparti : ZENRELORModel
    {
        Int32 id;
        string descrizione;
        /// <summary>
        /// Byte, so TipoProduzione ranges from 0 to 255; the nullable Byte fields below are null
        /// when unset rather than 0.
        /// </summary>
        Byte tipoproduzione;
        /// <summary>
        /// Deposito and Sottoconto share one declaration and are both nullable, so an absent link
        /// is null, not 0.
        /// </summary>
        Int32? deposito, sottoconto;
        Byte? colonnapaytv;
        Byte? sezionale;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        } 
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        } 
        public Byte TipoProduzione
        {
            get { return tipoproduzione; }
            set
            {
                tipoproduzione = value;
                base.OnPropertyChanged("TipoProduzione");
            }
        }  
        public Int32? Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                base.OnPropertyChanged("Deposito");
            }
        }  
        public Int32? Sottoconto
        {
            get { return sottoconto; }
            set
            {
                sottoconto= value;
                base.OnPropertyChanged("Sottoconto");
            }
        }   
        /// <summary>
        /// The notification string "ColonnaPayTV" must match the property name's exact casing.
        /// </summary>
        public Byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set
            {
                colonnapaytv= value;
                base.OnPropertyChanged("ColonnaPayTV");
            }
        }   
        public Byte? Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                base.OnPropertyChanged("Sezionale");
            }
        }
    }
}
