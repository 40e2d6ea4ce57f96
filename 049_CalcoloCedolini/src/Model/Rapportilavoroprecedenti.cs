/*
 * Holds the figures for one record linked to IdAnagrafica and IdAzienda: two dates, a company
 * fiscal-code string, integer counts and codes, and decimal amounts, each in a private field
 * behind a property. Each setter writes its field and then calls the inherited OnPropertyChanged
 * with the property name, with no check, rounding or link between values. DataLicenziamento and
 * ImponibileFiscale are non-nullable, while DataAssunzione and most other values are nullable, so
 * only some of them can be absent.
 */
using System;
using Libreria;


namespace CalcoloCedolini.Model

{
    /// <summary>
    /// Derives from ZENRELORModel for OnPropertyChanged. With no constructor declared,
    /// DataLicenziamento starts as DateTime.MinValue and ImponibileFiscale as 0 until assigned,
    /// values that look like real data rather than missing ones.
    /// </summary>
    public class Rapportilavoroprecedenti : ZENRELORModel


    {

        #region "properties"
        private int id;
        /// <summary>
        /// Int16 limits IdAzienda to -32768 through 32767. Assigning an int id needs an explicit
        /// cast, and in an unchecked context a cast of a larger value wraps instead of failing.
        /// </summary>
        private Int16 idazienda;
        private int idanagrafica;
        private DateTime datalicenziamento;
        /// <summary>
        /// DataAssunzione is nullable while DataLicenziamento is not, so a record can lack the
        /// first date but always holds some value for the second.
        /// </summary>
        private DateTime? dataassunzione;
        private string codicefiscaleazienda;
        private int? tipopassaggio;
        private int? giornidetrazioni;
        /// <summary>
        /// imponibilefiscale is a plain decimal, so unlike the withholdings after it, it always has
        /// a value, 0 if never set.
        /// </summary>
        private decimal imponibilefiscale;
        private decimal? ritenutaordinaria;
        private decimal? ritenutaregionale;
        private decimal? ritenutacomunale;
        /// <summary>
        /// imponibilprinevane and imponibileivsaggiuntivo are int?, so they hold whole numbers
        /// only; a decimal assigned through an explicit cast is truncated toward zero, for example
        /// 1234.56m becomes 1234.
        /// </summary>
        private int? imponibilprinevane;
        private int? imponibileivsaggiuntivo;
        private decimal? ritenutacomunaleacconto;
        private decimal? imponibilepremi;
        private decimal? ritenutapremi;
        private decimal? bonusdl662014;
        private decimal? bonusdl32020;
        /// <summary>
        /// GiorniDetrazioni and GiorniDetrazioniSecondoSemestre are independent int? values; the
        /// class does not require the second to stay within the first.
        /// </summary>
        private int? giornidetrazionisecondosemestre;
        private decimal? compensosportivo;

        /// <summary>
        /// Id
        /// </summary>
        public int Id
		{
			get { return id; }
			set 
			{ 
				id = value;
                // Fires on each assignment, whether or not the value changed.
                OnPropertyChanged("Id");
			}
		}

        /// <summary>
        /// IdAzienda
        /// </summary>
        public Int16 IdAzienda
		{
			get { return idazienda; }
			set 
			{ 
				idazienda = value;
                OnPropertyChanged("IdAzienda");
			}
		}

        /// <summary>
        /// IdAnagrafica
        /// </summary>
        public int IdAnagrafica
		{
			get { return idanagrafica; }
			set 
			{ 
				idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
			}
		}

        /// <summary>
        /// DataLicenziamento
        /// </summary>
        public DateTime DataLicenziamento
		{
			get { return datalicenziamento; }
			set 
			{ 
				datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
			}
		}

        /// <summary>
        /// DataAssunzione
        /// </summary>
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
		/// LunghezzaMax(16) is metadata only. The setter stores a longer string unchanged, so any
		/// length limit is applied by code that reads the attribute.
		/// </summary>
		[Libreria.LunghezzaMax(16)]
        /// <summary>
        /// CodiceFiscaleAzienda
        /// </summary>
        public string CodiceFiscaleAzienda
		{
			get { return codicefiscaleazienda; }
			set 
			{ 
				codicefiscaleazienda = value;
                OnPropertyChanged("CodiceFiscaleAzienda");
			}
		}

        /// <summary>
        /// TipoPassaggio
        /// </summary>
        public int? TipoPassaggio
		{
			// TipoPassaggio is a plain int? with no range check or enum, so any integer or null is
			// kept.
			get { return tipopassaggio; }
			set 
			{ 
				tipopassaggio = value;
                OnPropertyChanged("TipoPassaggio");
			}
		}

        /// <summary>
        /// GiorniDetrazioni
        /// </summary>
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
		/// The digit attributes differ by field: 6 and 2 for ImponibileFiscale, 5 and 2 for
		/// RitenutaOrdinaria, 4 and 2 for the regional, comunale, acconto and ImponibilePremi
		/// figures, and 3 and 2 for RitenutaPremi. BonusDL662014, BonusDL32020 and CompensoSportivo
		/// carry none.
		/// </summary>
		[Libreria.CifreIntere(6)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImponibileFiscale
        /// </summary>
        public decimal ImponibileFiscale
		{
			get { return imponibilefiscale; }
			set 
			{ 
				imponibilefiscale = value;
                OnPropertyChanged("ImponibileFiscale");
			}
		}

		[Libreria.CifreIntere(5)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenutaOrdinaria
        /// </summary>
        public decimal? RitenutaOrdinaria
		{
			get { return ritenutaordinaria; }
			set 
			{ 
				ritenutaordinaria = value;
                OnPropertyChanged("RitenutaOrdinaria");
			}
		}

		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenutaRegionale
        /// </summary>
        public decimal? RitenutaRegionale
		{
			get { return ritenutaregionale; }
			set 
			{ 
				ritenutaregionale = value;
                OnPropertyChanged("RitenutaRegionale");
			}
		}

		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenutaComunale
        /// </summary>
        public decimal? RitenutaComunale
		{
			get { return ritenutacomunale; }
			set 
			{ 
				ritenutacomunale = value;
                OnPropertyChanged("RitenutaComunale");
			}
		}

        /// <summary>
        /// ImponibilprineVane
        /// </summary>
        public int? ImponibilprineVane
		{
			get { return imponibilprinevane; }
			set 
			{ 
				imponibilprinevane = value;
                OnPropertyChanged("ImponibilprineVane");
			}
		}

        /// <summary>
        /// ImponibileIvsAggiuntivo
        /// </summary>
        public int? ImponibileIvsAggiuntivo
		{
			get { return imponibileivsaggiuntivo; }
			set 
			{ 
				imponibileivsaggiuntivo = value;
                OnPropertyChanged("ImponibileIvsAggiuntivo");
			}
		}

		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenutaComunaleAcconto
        /// </summary>
        public decimal? RitenutaComunaleAcconto
		{
			get { return ritenutacomunaleacconto; }
			set 
			{ 
				ritenutacomunaleacconto = value;
                OnPropertyChanged("RitenutaComunaleAcconto");
			}
		}

		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// ImponibilePremi
        /// </summary>
        public decimal? ImponibilePremi
		{
			get { return imponibilepremi; }
			set 
			{ 
				imponibilepremi = value;
                OnPropertyChanged("ImponibilePremi");
			}
		}

		[Libreria.CifreIntere(3)]
		[Libreria.CifreDecimali(2)]
        /// <summary>
        /// RitenutaPremi
        /// </summary>
        public decimal? RitenutaPremi
		{
			get { return ritenutapremi; }
			set 
			{ 
				ritenutapremi = value;
                OnPropertyChanged("RitenutaPremi");
			}
		}

        /// <summary>
        /// BonusDL662014
        /// </summary>
        public decimal? BonusDL662014
		{
			// The two bonus amounts are separate fields with no attributes; setting one leaves the
			// other unchanged.
			get { return bonusdl662014; }
			set 
			{ 
				bonusdl662014 = value;
                OnPropertyChanged("BonusDL662014");
			}
		}

        /// <summary>
        /// BonusDL32020
        /// </summary>
        public decimal? BonusDL32020
		{
			get { return bonusdl32020; }
			set 
			{ 
				bonusdl32020 = value;
                OnPropertyChanged("BonusDL32020");
			}
		}

        /// <summary>
        /// GiorniDetrazioniSecondoSemestre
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

        /// <summary>
        /// CompensoSportivo
        /// </summary>
        public decimal? CompensoSportivo
		{
			get { return compensosportivo; }
			set 
			{ 
				compensosportivo = value;
                OnPropertyChanged("CompensoSportivo");
			}
		}



        #endregion
    }
}
