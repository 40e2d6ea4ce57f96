/*
 * Holds a qualification record for binding with id, code, description and TipoContribuzione. Each
 * setter stores the value and then calls OnPropertyChanged, with no validation.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model {

    public class Qualifica: ZENRELORModel {

        private Int32 id;
        public Int32 Id { 
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private String codice;
        public String Codice { 
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        private String descrizione;
        public String Descrizione {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// A free string: null and any length are accepted, and nothing here limits it to
        /// particular values.
        /// </summary>
        private String tipocontribuzione;
        public String TipoContribuzione {
            get { return tipocontribuzione; }
            set
            {
                tipocontribuzione = value;
                OnPropertyChanged(nameof(TipoContribuzione));
            }
        }
    }
}
