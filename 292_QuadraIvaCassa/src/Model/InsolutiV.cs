/*
 * Unpaid instalment row for binding. Each setter stores the value, then calls OnPropertyChanged
 * with the property name as a string, so renaming a property needs the string changed too.
 * Notification fires even when the value is unchanged.
 */
using System;
using Libreria;

namespace QuadraIvaCassa.Model
{
   public class InsolutiV:ZENRELORModel
    {
        
        DateTime datadocumento;
        string numerodocumento;
        DateTime datascadenza;
        decimal importoscadenza;
        decimal dasaldare;

        public DateTime DataDocumento { get { return datadocumento; } set { datadocumento = value; OnPropertyChanged("DataDocumento"); } }
        public string NumeroDocumento { get { return numerodocumento; } set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); } }
        public DateTime DataScadenza { get { return datascadenza; } set { datascadenza = value; OnPropertyChanged("DataScadenza"); } }
        public decimal ImportoScadenza { get { return importoscadenza; } set { importoscadenza = value; OnPropertyChanged("ImportoScadenza"); } }
        public decimal DaSaldare { get { return dasaldare; } set { dasaldare = value; OnPropertyChanged("DaSaldare"); } }
    }
}
