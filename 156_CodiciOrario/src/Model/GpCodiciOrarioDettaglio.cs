/*
 * Holds one detail slot of a work-time code as a bindable model: the parent code id, the
 * attendance code id, a start and end time, and DescrizionePresenze, which the provider fills from
 * the linked attendance code when it lists details.
 */
using System;
using Libreria;
using Libreria.Model;

namespace CodiciOrario.Model
{
    /// <summary>
    /// One attendance slot of a work-time code. IdGpCodiciOrario links it to bridator parent, and
    /// IdPresenzeCodici links it to an attendance code.
    /// </summary>
    public class GpCodiciOrarioDettaglio : ZENRELORModel
    {
        private int id;
        private int idgpcodiciorario;
        /// <summary>
        /// Non-nullable ids, so a link that has not been set reads 0 and not null.
        /// </summary>
        private int idpresenzecodici;
        /// <summary>
        /// Assigned in CaricaListaGPGPCodiciOrarioDettaglio after the property copy, taken from the
        /// included presenzecodici row.
        /// </summary>
        private string descrizionepresenze;
        private TimeSpan? orainizio;
        private TimeSpan? orafine;

        public int Id
        {
            get
            {
                return id;
            }
            set 
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// GetListaGPCodiciOrarioDettaglio filters on this parent id, and CancellaCodiceOrario
        /// deletes the matching rows before it deletes the parent.
        /// </summary>
        public int IdGpCodiciOrario
        {
            get
            {
                return idgpcodiciorario;
            }
            set
            {
                idgpcodiciorario = value;
                OnPropertyChanged("IdGpCodiciOrario");
            }
        }
        public int IdPresenzeCodici 
        {
			get 
			{ 
				return idpresenzecodici; 
			}
			set 
			{
                    idpresenzecodici = value; 
                OnPropertyChanged("IdPresenzeCodici"); 
	          }
		}
        public string DescrizionePresenze
        {
            get
            {
                return descrizionepresenze;
            }
            set
            {
                descrizionepresenze = value;
                OnPropertyChanged("DescrizionePresenze");
            }
        }
        /// <summary>
        /// The setters do not check that OraFine follows OraInizio; both are nullable and stored as
        /// given.
        /// </summary>
        public TimeSpan? OraInizio
        {
            get
            {
                return orainizio;
            }
            set
            {
                orainizio = value;
                OnPropertyChanged("OraInizio");
            }
        }
        public TimeSpan? OraFine
        {
            get
            {
                return orafine;
            }
            set
            {
                orafine = value;
                OnPropertyChanged("OraFine");
            }
        }
    }
}
