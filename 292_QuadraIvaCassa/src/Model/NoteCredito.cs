/*
 * Row built by LeggiAnnoNC, one per invoice the note settled. IdPn, DataDocumento, NumeroDocumento
 * and ImportoNC describe the note and repeat on each row; the invoice fields and ImportoFatturaNC
 * vary per row. Every setter raises OnPropertyChanged with a name string that must match the
 * property.
 */
using System;
using Libreria;

namespace QuadraIvaCassa.Model
{
   public class NoteCredito:ZENRELORModel
    {
        int idpn;
        DateTime datadocumento;
        string numerodocumento;
        decimal importonc;
        DateTime datafattura;
        string numerofattura;
        decimal importofatturanc;

        /// <summary>
        /// Holds the idpn passed to LeggiAnnoNC, not a column read from the query.
        /// </summary>
        public int IdPn { get { return idpn; } set { idpn = value; OnPropertyChanged("IdPn"); } }
        public DateTime DataDocumento { get { return datadocumento; } set { datadocumento = value; OnPropertyChanged("DataDocumento"); } }
        public string NumeroDocumento{ get { return numerodocumento; } set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); } }
        public decimal ImportoNC   { get { return importonc; } set { importonc = value; OnPropertyChanged("ImportoNC"); } }
        public DateTime DataFattura { get { return datafattura; } set { datafattura = value; OnPropertyChanged("DataFattura"); } }
        public string NumeroFattura { get { return numerofattura; } set { numerofattura = value; OnPropertyChanged("NumeroFattura"); } }

        public decimal ImportoFatturaNC{ get { return importofatturanc; } set { importofatturanc = value; OnPropertyChanged("ImportoFatturaNC"); } }     
    }
}
