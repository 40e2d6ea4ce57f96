/*
 * Holds one charge row as bindable properties and validates it through IDataErrorInfo. Each setter
 * stores the value and then calls the base OnPropertyChanged with the property's own name, so
 * renaming a property means changing that string too. The indexer checks the whole record on each
 * call. It sets IsValid from all the required fields at once, but returns a message only for the
 * column asked about. The nullable fields, Buono, IdentificativoMonetica and Addebito are never
 * checked there.
 */
using System;
using System.ComponentModel;

namespace SchedeNotifica.Model
{
    /// <summary>
    /// Gets OnPropertyChanged and IsValid from ZENRELORModel and implements IDataErrorInfo so bound
    /// controls can ask for per-column error text.
    /// </summary>
    public class Addebiti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        Int32 id;
        Int32 idprenotazionicomponenti;
        /// <summary>
        /// Nullable, unlike IdPrenotazioniComponenti; the indexer never checks it, so both null and
        /// 0 pass.
        /// </summary>
        Int32? idprenotazioniaddebiti;
        Int32 idservizi;
        Int32 idreparto;
        DateTime? dataaddebito;
        /// <summary>
        /// A plain DateTime, so an unassigned value is DateTime.MinValue, which the indexer reports
        /// as required; the two nullable dates around it are not validated.
        /// </summary>
        DateTime dataerogazione;
        DateTime? dataoraregistrazione;
        string utente;
        string buono;
        Decimal quantita;
        Decimal valore;
        Decimal sconto;
        string identificativomonetica;
        string addebito;
   
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                // No comparison is made before notifying, so assigning the same value again still
                // calls OnPropertyChanged; every setter in this class works the same way.
                base.OnPropertyChanged("Id");
            }
        }
        public Int32 IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                base.OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }   
        public Int32? IdPrenotazioniAddebiti
        {
            get { return idprenotazioniaddebiti; }
            set
            {
                idprenotazioniaddebiti = value;
                base.OnPropertyChanged("IdPrenotazioniAddebiti");
            }
        } 
        public Int32 IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                base.OnPropertyChanged("IdServizi");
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
        public DateTime? DataAddebito
        {
            get { return dataaddebito; }
            set
            {
                dataaddebito = value;
                base.OnPropertyChanged("DataAddebito");
            }
        }  
        public DateTime DataErogazione
        {
            get { return dataerogazione; }
            set
            {
                dataerogazione = value;
                base.OnPropertyChanged("DataErogazione");
            }
        }  
        public DateTime? DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set
            {
                dataoraregistrazione = value;
                base.OnPropertyChanged("DataOraRegistrazione");
            }
        }
        /// <summary>
        /// The length limit is declared only as an attribute; the indexer checks just that Utente
        /// is not null or empty, so a 25-character value is not reported there.
        /// </summary>
        [Libreria.LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                base.OnPropertyChanged("Utente");
            }
        }  
        [Libreria.LunghezzaMax(10)]
        public string Buono
        {
            get { return buono; }
            set
            {
                buono = value;
                base.OnPropertyChanged("Buono");
            }
        }
        /// <summary>
        /// CifreIntere(4) with CifreDecimali(2) describes a value such as 1234.56; the indexer
        /// enforces only that Quantita is not zero, so negative values pass it.
        /// </summary>
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public Decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                base.OnPropertyChanged("Quantita");
            }
        }  
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public Decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                base.OnPropertyChanged("Valore");
            }
        }    
        /// <summary>
        /// Checked like Valore in the indexer, so a Sconto of exactly 0 is reported as "Campo
        /// obbligatorio" and a record with no discount leaves IsValid false.
        /// </summary>
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public Decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                base.OnPropertyChanged("Sconto");
            }
        }
        [Libreria.LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get { return identificativomonetica; }
            set
            {
                identificativomonetica = value;
                base.OnPropertyChanged("IdentificativoMonetica");
            }
        } 
        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                base.OnPropertyChanged("Addebito");
            }
        }
        #region Implement IDataErrorInfo
        #region IDataErrorInfo Members
        /// <summary>
        /// Returns null in every case, so no object-level error is ever reported; all messages come
        /// from the indexer.
        /// </summary>
        public string Error
        { get { return null; } }

        /// <summary>
        /// Example: with IdServizi = 0 and every other required field set, asking for "Utente"
        /// returns null but leaves IsValid false, while asking for "IdServizi" returns "Campo
        /// obbligatorio"; all eight checks run in this order whatever column is requested.
        /// </summary>
        public string this[string columnName]
        {
            get 
            {
                // IsValid is reset to true on every call and cleared by any failing check below,
                // so bridator value holds only until the next indexer call.
                IsValid = true;
                string obbligatorio = "Campo obbligatorio";
                string errore = null;
                // Zero stands for an unset key; since only == 0 is tested, negative ids pass.
                if (IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti")
                        errore = obbligatorio;
                }
                if (IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizi")
                        errore = obbligatorio;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        errore = obbligatorio;
                }
                // default(DateTime) equals DateTime.MinValue, so a DataErogazione that was never
                // assigned fails here.
                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataErogazione")
                        errore = obbligatorio;
                }
                // Text made only of spaces, such as " ", is not empty and passes.
                if (String.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        errore = obbligatorio;
                }

                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        errore = obbligatorio;
                }

                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        errore = obbligatorio;
                }

                if (Sconto == 0)
                {
                    IsValid = false;
                    if (columnName == "Sconto")
                        errore =obbligatorio;
                }

                // At most one check matches columnName, so errore is either null or the single
                // required-field message.
                return errore;
            }
        }
        #endregion
        #endregion
    }
}
