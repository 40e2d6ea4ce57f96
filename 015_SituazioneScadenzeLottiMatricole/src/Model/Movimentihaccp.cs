/*
 * An editable record of one depot, item, lot or serial with an expiry date and ten department
 * quantities, extending ZENRELORModel. Each property has a private backing field. Its setter
 * stores the value and then calls the inherited OnPropertyChanged with no equality check, so
 * assigning an unchanged value still notifies. Libreria attributes tag the limits: LunghezzaMax on
 * Lotto and Matricola, and CifreIntere and CifreDecimali on the quantities.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace SituazioneScadenzeLottiMatricole.Model
{
    public class Movimentihaccp : ZENRELORModel
    {
        #region Fields
        /// <summary>
        /// Within this class, the fields are touched only through their matching properties.
        /// Writing a field directly would skip the change notification.
        /// </summary>
        private int id;

        private int iddeposito;

        private int idarticoli;

        private string lotto;

        private string matricola;

        private Nullable<System.DateTime> datascadenza;

        private Nullable<decimal> quantitareparto01;

        private Nullable<decimal> quantitareparto02;

        private Nullable<decimal> quantitareparto03;

        private Nullable<decimal> quantitareparto04;

        private Nullable<decimal> quantitareparto05;

        private Nullable<decimal> quantitareparto06;

        private Nullable<decimal> quantitareparto07;

        private Nullable<decimal> quantitareparto08;

        private Nullable<decimal> quantitareparto09;

        private Nullable<decimal> quantitareparto10;
        #endregion
        /// <summary>
        /// Each setter passes bridator property name as a literal, so a rename must update the string
        /// too or bindings stop refreshing.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// IdDeposito and IdArticoli are plain ints, so they read 0 until assigned.
        /// </summary>
        public int IdDeposito { get => iddeposito; set { iddeposito = value; OnPropertyChanged("IdDeposito"); } }
        /// <summary>
        /// Named IdArticoli, unlike IdArticolo in the other models here, so bindings and mappings
        /// must use this exact name.
        /// </summary>
        public int IdArticoli { get => idarticoli; set { idarticoli = value; OnPropertyChanged("IdArticoli"); } }

        /// <summary>
        /// Tagged with 20, while Matricola gets 30. The setter itself neither trims nor rejects
        /// longer values.
        /// </summary>
        [LunghezzaMax(20)]
        public string Lotto { get => lotto; set { lotto = value; OnPropertyChanged("Lotto"); } }

        [LunghezzaMax(30)]
        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged("Matricola"); } }
        /// <summary>
        /// Null is stored as given, and nothing substitutes a default expiry date.
        /// </summary>
        public DateTime? DataScadenza { get => datascadenza; set { datascadenza = value; OnPropertyChanged("DataScadenza"); } }

        /// <summary>
        /// All ten quantities carry the same pair of 3 and 3, and their 01–10 suffixes match
        /// Deposito's Reparto01 to Reparto10.
        /// </summary>
        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto01 { get => quantitareparto01; set { quantitareparto01 = value; OnPropertyChanged("QuantitaReparto01"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto02 { get => quantitareparto02; set { quantitareparto02 = value; OnPropertyChanged("QuantitaReparto02"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto03 { get => quantitareparto03; set { quantitareparto03 = value; OnPropertyChanged("QuantitaReparto03"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto04 { get => quantitareparto04; set { quantitareparto04 = value; OnPropertyChanged("QuantitaReparto04"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto05 { get => quantitareparto05; set { quantitareparto05 = value; OnPropertyChanged("QuantitaReparto05"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto06 { get => quantitareparto06; set { quantitareparto06 = value; OnPropertyChanged("QuantitaReparto06"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto07 { get => quantitareparto07; set { quantitareparto07 = value; OnPropertyChanged("QuantitaReparto07"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto08 { get => quantitareparto08; set { quantitareparto08 = value; OnPropertyChanged("QuantitaReparto08"); } }

        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto09 { get => quantitareparto09; set { quantitareparto09 = value; OnPropertyChanged("QuantitaReparto09"); } }

        /// <summary>
        /// Last of the ten slots. Another slot would need its own field, a property passing its own
        /// literal name, and the same pair of attributes.
        /// </summary>
        [CifreIntere(3), CifreDecimali(3)]
        public Nullable<decimal> QuantitaReparto10 { get => quantitareparto10; set { quantitareparto10 = value; OnPropertyChanged("QuantitaReparto10"); } }
    }
}
