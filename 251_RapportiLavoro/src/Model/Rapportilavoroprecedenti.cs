/*
 * Keeps one record of dates, amounts, day counts and flags, keyed by IdAzienda and IdAnagrafica,
 * and reports missing keys through IDataErrorInfo. Every setter writes its backing field and then
 * calls the inherited OnPropertyChanged with a string that must equal the property's name. The
 * CifreIntere, CifreDecimali and LunghezzaMax attributes are only metadata here: no setter reads
 * them, so any value is stored as given. The indexer recalculates the inherited IsValid flag over
 * both keys on every call and returns a message only for the column asked about.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Validation covers only IdAzienda and IdAnagrafica; every other property, nullable or not, is
    /// accepted with any value, including its default.
    /// </summary>
    public class Rapportilavoroprecedenti : ZENRELORModel, IDataErrorInfo
    {

        private int id;
        /// <summary>
        /// IdAzienda is a short, so it holds -32768 to 32767; the indexer rejects only 0, so
        /// negative ids pass.
        /// </summary>
        private short idazienda;
        private int idanagrafica;
        private int anno;
        /// <summary>
        /// DataLicenziamento is not nullable and defaults to DateTime.MinValue; the indexer never
        /// checks it, so an unset date is accepted.
        /// </summary>
        private DateTime datalicenziamento;
        /// <summary>
        /// DataAssunzione is nullable, so null stands for no value here, unlike DataLicenziamento.
        /// </summary>
        private DateTime? dataassunzione;
        private string codicefiscaleazienda;
        private int? tipopassaggio;
        private int? giornidetrazioni;
        /// <summary>
        /// ImponibileFiscale is the one non-nullable amount, so a new instance reads 0 here rather
        /// than null.
        /// </summary>
        private decimal imponibilefiscale;
        private decimal? ritenutaordinaria;
        private decimal? ritenutaregionale;
        private decimal? ritenutacomunale;
        /// <summary>
        /// These two are int? while the neighbouring amounts are decimal?, so they carry whole
        /// numbers only.
        /// </summary>
        private int? imponibilprinevane;
        private int? imponibileivsaggiuntivo;
        private decimal? ritenutacomunaleacconto;
        private decimal? imponibilepremi;
        private decimal? ritenutapremi;
        private decimal? bonusdl662014;
        private bool? swtempodeterminato;
        private decimal? bonusdl32030;
        private int? giornidetrazionisecondosemestre;
        private decimal? compensosportivo;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
        public DateTime DataLicenziamento
        {
            get { return datalicenziamento; }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }
        public DateTime? DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }
        /// <summary>
        /// LunghezzaMax(16) is attached, but the setter stores a longer string unchanged.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscaleAzienda
        {
            get { return codicefiscaleazienda; }
            set
            {
                codicefiscaleazienda = value;
                OnPropertyChanged("CodiceFiscaleAzienda");
            }
        }
        public int? TipoPassaggio
        {
            get { return tipopassaggio; }
            set
            {
                tipopassaggio = value;
                OnPropertyChanged("TipoPassaggio");
            }
        }
        public int? GiorniDetrazioni
        {
            get { return giornidetrazioni; }
            set
            {
                giornidetrazioni = value;
                OnPropertyChanged("GiorniDetrazioni");
            }
        }
        /// <summary>
        /// The digit attributes differ per property, from CifreIntere(6) here down to
        /// CifreIntere(3) on RitenutaPremi; the setter stores any decimal regardless.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal ImponibileFiscale
        {
            get { return imponibilefiscale; }
            set
            {
                imponibilefiscale = value;
                OnPropertyChanged("ImponibileFiscale");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenutaOrdinaria
        {
            get { return ritenutaordinaria; }
            set
            {
                ritenutaordinaria = value;
                OnPropertyChanged("RitenutaOrdinaria");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? RitenutaRegionale
        {
            get { return ritenutaregionale; }
            set
            {
                ritenutaregionale = value;
                OnPropertyChanged("RitenutaRegionale");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? RitenutaComunale
        {
            get { return ritenutacomunale; }
            set
            {
                ritenutacomunale = value;
                OnPropertyChanged("RitenutaComunale");
            }
        }
        public int? ImponibilprineVane
        {
            get { return imponibilprinevane; }
            set
            {
                imponibilprinevane = value;
                OnPropertyChanged("ImponibilprineVane");
            }
        }
        public int? ImponibileIvsAggiuntivo
        {
            get { return imponibileivsaggiuntivo; }
            set
            {
                imponibileivsaggiuntivo = value;
                OnPropertyChanged("ImponibileIvsAggiuntivo");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? RitenutaComunaleAcconto
        {
            get { return ritenutacomunaleacconto; }
            set
            {
                ritenutacomunaleacconto = value;
                OnPropertyChanged("RitenutaComunaleAcconto");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImponibilePremi
        {
            get { return imponibilepremi; }
            set
            {
                imponibilepremi = value;
                OnPropertyChanged("ImponibilePremi");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RitenutaPremi
        {
            get { return ritenutapremi; }
            set
            {
                ritenutapremi = value;
                OnPropertyChanged("RitenutaPremi");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? BonusDL662014
        {
            get { return bonusdl662014; }
            set
            {
                bonusdl662014 = value;
                OnPropertyChanged("BonusDL662014");
            }
        }
        /// <summary>
        /// swTempoDeterminato is bool?, so it has three states: true, false, and null when not set.
        /// </summary>
        public bool? swTempoDeterminato
        {
            get { return swtempodeterminato; }
            set
            {
                swtempodeterminato = value;
                OnPropertyChanged("swTempoDeterminato");
            }
        }
        /// <summary>
        /// The setter notifies with the property name BonusDL32020, not the backing field's name; a
        /// rename must keep that string equal to the property.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? BonusDL32020 
        {
            get { return bonusdl32030; }
            set
            {
                bonusdl32030 = value;
                OnPropertyChanged("BonusDL32020");
            }
        }
        /// <summary>
        /// GiorniDetrazioniSecondoSemestre and GiorniDetrazioni are independent nullable counts; no
        /// code here keeps any relation between them.
        /// </summary>
        public int? GiorniDetrazioniSecondoSemestre
        {
            get { return giornidetrazionisecondosemestre; }
            set
            {
                giornidetrazionisecondosemestre = value;
                OnPropertyChanged("GiorniDetrazioniSecondoSemestre");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal ? CompensoSportivo
        {
            get { return compensosportivo; }
            set
            {
                compensosportivo = value;
                OnPropertyChanged("CompensoSportivo");
            }
        }

        #region REGOLE DI VALIDAZIONE DEI DATI
        /// <summary>
        /// Error always returns null, so no object-level message is ever reported; all messages
        /// come from the indexer per column.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Example: with IdAzienda 0 and IdAnagrafica 5, asking for "IdAnagrafica" returns null yet
        /// leaves IsValid false, because each check updates IsValid whatever column was asked.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that a failure found on an earlier call does not
                // remain once the fields are filled in.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string erroreReturn = null;
                // The IsValid update and the returned message are separate: IsValid reflects both
                // keys, the message only the requested column.
                if(IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        erroreReturn = errore;
                }
                if(IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica")
                        erroreReturn = errore;
                }

				// Any other column name, known or not, returns null, which IDataErrorInfo treats
				// as no error.
				return erroreReturn;
            }
        }
        #endregion
    }
}
