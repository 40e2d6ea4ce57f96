/*
 * Holds one event on a calendar day kept by Uniemensgiorni: event code, event type, authorisation
 * number and hours, each setter calling OnPropertyChanged. Unlike Uniemensgiornodettaglio, it has
 * no id, no key to its day and no length or digit attributes. It is linked to a day only by
 * sitting in that day's UniemensGiorniDettaglio collection.
 */
using Controlli;
using Libreria;
using System;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    public class Uniemensgiornidettaglio : ZENRELORModel
    {
        string codiceevento;
        string tipoevento;
        string numeroautorizzazione;
        Int32? numerooreevento;
        
        public string CodiceEvento
        {
            get
            {
                return codiceevento;
            }
            set
            {
                codiceevento = value;
                base.OnPropertyChanged("CodiceEvento");
            }
        }
        public string TipoEvento
        {
            get
            {
                return tipoevento;
            }
            set
            {
                tipoevento = value;
                base.OnPropertyChanged("TipoEvento");
            }
        }
        public string NumeroAutorizzazione
        {
            get
            {
                return numeroautorizzazione;
            }
            set
            {
                numeroautorizzazione = value;
                base.OnPropertyChanged("NumeroAutorizzazione");
            }
        }
        public Int32? NumeroOreEvento
        {
            get
            {
                return numerooreevento;
            }
            set
            {
                numerooreevento = value;
                base.OnPropertyChanged("NumeroOreEvento");
            }
        }
    }
}
