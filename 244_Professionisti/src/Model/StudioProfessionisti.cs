/*
 * Models one office linked to a professional, with its own Anagrafica and the CodiceCassaEdile,
 * CartellaEntratel, PasswordEntratel and CodiceFondoEst fields, and every setter raises
 * OnPropertyChanged with the property name. Validation through IDataErrorInfo requires both Id and
 * IdStudio to be nonzero and updates the inherited IsValid flag on each column query.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;

namespace Professionisti.Model
{
    public class Studioprofessionisti: ZENRELORModel, IDataErrorInfo
    {
        private int id { get; set; }
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int idstudio { get; set; }
        /// <summary>
        /// The view model sets this to the owning professional's Id when it creates a new office.
        /// That command stays disabled until the professional has a nonzero Id.
        /// </summary>
        public int IdStudio { get { return idstudio; } set { idstudio = value; OnPropertyChanged("IdStudio"); } }

        private Anagrafica anagrafica { get; set; }
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged("Anagrafica"); } }

        private byte? tipoprofessionista;
        public byte? TipoProfessionista { get { return tipoprofessionista; } set { tipoprofessionista = value; OnPropertyChanged("TipoProfessionista"); } }

        private string codicecassaedile { get; set; }
        [LunghezzaMax(6)]
        public string CodiceCassaEdile { get { return codicecassaedile; } set { codicecassaedile = value; OnPropertyChanged("CodiceCassaEdile"); } }

        private string cartellaentratel { get; set; }
        [LunghezzaMax(999)]
        public string CartellaEntratel { get { return cartellaentratel; } set { cartellaentratel = value; OnPropertyChanged("CartellaEntratel"); } }

        private string passwordentratel { get; set; }
        [LunghezzaMax(40)]
        public string PasswordEntratel { get { return passwordentratel; } set { passwordentratel = value; OnPropertyChanged("PasswordEntratel"); } }

        private string codicefondoest { get; set; }
        [LunghezzaMax(16)]
        public string CodiceFondoEst { get { return codicefondoest; } set { codicefondoest = value; OnPropertyChanged("CodiceFondoEst"); } }

        private string descrizione { get; set; }
        /// <summary>
        /// Filled from Anagrafica.RagionprineVane when the view model saves a new office.
        /// </summary>
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// Always null; per-field messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Both Id and IdStudio must be nonzero, so an office that is not yet saved is always
        /// invalid. Each column gets a message only for bridator own field, and IsValid reflects the
        /// check just run.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string messaggio = null;


                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Id)) messaggio = risultato;
                }

                // This check runs even when the first one failed. With Id 5 and IdStudio 0, the
                // "IdStudio" column gets the message and "Id" gets null, yet IsValid is false
                // after both queries.
                if (IdStudio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStudio)) messaggio = risultato;
                }

                return messaggio;
            }
        }


    }
}
