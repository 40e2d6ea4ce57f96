namespace UpdateContratti.Model
{
    using System;
    using Libreria;

    /// <summary>
    /// Row model for one selectable agreement file, bound to a view. Every setter raises the change
    /// notification, even when the new value equals the old one.
    /// </summary>
    public class Info : ZENRELORModel
    {
        /// <summary>
        /// Indica se lo stesso è stato Selezionato o meno
        /// </summary>
        private bool selezionata;

        public bool Selezionata
        {
            get { return selezionata; }
            set
            {
                // The field is assigned before notifying so that bound views read the new value
                // when they react.
                selezionata = value;
                OnPropertyChanged(nameof(Selezionata));
            }
        }

        /// <summary>
        /// Indica il nome fisico del file
        /// </summary>
        private string nomefisico;

        public string NomeFisico
        {
            get { return nomefisico; }
            set
            {
                // The physical name is kept separate from NomeLogico, so renaming one never
                // changes the other.
                nomefisico = value;
                OnPropertyChanged(nameof(NomeFisico));
            }
        }

        /// <summary>
        /// Indica il nome logico del file 
        /// </summary>
        private string nomelogico;

        public string NomeLogico
        {
            get { return nomelogico; }
            set
            {
                nomelogico = value;
                OnPropertyChanged(nameof(NomeLogico));
            }
        }

        /// <summary>
        /// Indica il tipo del file
        /// </summary>
        private string tipo;

        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        private string note;

        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged(nameof(Note));
            }
        }





        /// <summary>
        /// Indica la data di pubblicazione o aggionamneto, convertito in data
        /// </summary>
        private DateTime? datapubblicazione;

        /// <summary>
        /// This is null when no publication or update date is known. Views must handle an empty
        /// value.
        /// </summary>
        public DateTime? DataPubblicazione
        {
            get { return datapubblicazione; }
            set
            {
                datapubblicazione = value;
                OnPropertyChanged(nameof(DataPubblicazione));
            }
        }

        private string codice;

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        /// <summary>
        /// Indica la data di ultimo aggiornamento convertito in data
        /// </summary>
        private DateTime? dataaggiornamento;

        /// <summary>
        /// This is null when no last-update date is known. It is independent of DataPubblicazione,
        /// and no ordering between the two is enforced.
        /// </summary>
        public DateTime? DataAggiornamento
        {
            get { return dataaggiornamento; }
            set
            {
                dataaggiornamento = value;
                OnPropertyChanged(nameof(DataAggiornamento));
            }
        }



    }

}
