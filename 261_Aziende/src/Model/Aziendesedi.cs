/*
 * Models one site of a company. It holds a back-reference to the owning Aziende object, a
 * GestioneAnagrafica Anagrafica record, a day number and two small unit numbers. It has no
 * IDataErrorInfo, so no field is reported as required. Each setter stores the value and passes the
 * property name to OnPropertyChanged.
 */
using GestioneAnagrafica.Model;
using System.Runtime.CompilerServices;
using Libreria;

namespace Aziende.Model
{
    public class Aziendesedi : ZENRELORModel
    {
        private int id = default(int);
        /// <summary>
        /// Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Aziende azienda = null;
        /// <summary>
        /// Azienda
        /// </summary>
        public Aziende Azienda
        {
            get { return azienda; }
            // The company is held as an object reference that starts null. Nothing here adds this
            // site to any list on the Aziende side.
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        private GestioneAnagrafica.Model.Anagrafica anagrafica = null;
        /// <summary>
        /// Anagrafica
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica Anagrafica
        {
            // The type is written with its full namespace, even though GestioneAnagrafica.Model is
            // imported above.
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }

        private int? giornopatrono = default(int?);
        /// <summary>
        /// GiornoPatrono
        /// </summary>
        public int? GiornoPatrono
        {
            // GiornoPatrono is a nullable int with no range check; 0 or 40 is stored as given.
            get { return giornopatrono; }
            set { giornopatrono = value; OnPropertyChanged("GiornoPatrono"); }
        }

        private byte? unitaoperativa = default(byte?);
        /// <summary>
        /// UnitaOperativa
        /// </summary>
        [CifreIntere(2)]
        public byte? UnitaOperativa
        {
            // UnitaOperativa and UnitaProduttiva are byte? values tagged CifreIntere(2). The type
            // admits 0 to 255, so 100 is still stored.
            get { return unitaoperativa; }
            set { unitaoperativa = value; OnPropertyChanged("UnitaOperativa"); }
        }

        private byte? unitaproduttiva = default(byte?);
        /// <summary>
        /// UnitaProduttiva
        /// </summary>
        [CifreIntere(2)]
        public byte? UnitaProduttiva
        {
            get { return unitaproduttiva; }
            set { unitaproduttiva = value; OnPropertyChanged("UnitaProduttiva"); }
        }


        public Aziendesedi() : base()
        {
        }

    
    }
}
