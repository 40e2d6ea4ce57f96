/*
 * One clock punch: employee name, company id, badge, the punch's date and time, direction,
 * terminal and an effective date. Each setter stores the value and then calls the inherited
 * OnPropertyChanged with the property name. All value-type fields are non-nullable, so a new
 * instance holds default dates, a zero time and zero numbers until they are set. The string fields
 * start as null.
 */
using Libreria;
using System;

namespace AcquisizioneTimbrature.Model
{
    public class Gptimbrature: ZENRELORModel
    {
        private int id;
        private string ragionprinevanedipendente;
        /// <summary>
        /// A short, while Aziende.Id is an int. Assigning a company id needs an explicit cast, and
        /// ids above 32767 do not fit.
        /// </summary>
        private short idazienda;
        /// <summary>
        /// The badge is stored as an int, so any leading zeros in a badge code are lost.
        /// </summary>
        private int badge;
        private DateTime datatimbratura;
        /// <summary>
        /// The date and the time of day are held apart. DataTimbratura plus OraTimbratura gives the
        /// full moment, for example the 5th at 07:45 plus 07:45:00.
        /// </summary>
        private TimeSpan oratimbratura;
        private string verso;
        private int terminale;
        /// <summary>
        /// Kept separate from DataTimbratura, so the two dates can differ for the same punch.
        /// </summary>
        private DateTime dataeffettiva;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Starts as null until it is set. Nothing in this class fills it in from the badge.
        /// </summary>
        public string RagionprineVaneDipendente
        {
            get { return ragionprinevanedipendente; }
            set
            {
                ragionprinevanedipendente = value;
                OnPropertyChanged("RagionprineVaneDipendente");
            }
        }
        /// <summary>
        /// Non-nullable, so a punch with no company set reads as 0.
        /// </summary>
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public int Badge
        {
            get { return badge; }
            set
            {
                badge = value;
                OnPropertyChanged("Badge");
            }
        }
        /// <summary>
        /// Starts at DateTime.MinValue if it is never assigned. No setter here checks the value.
        /// </summary>
        public DateTime DataTimbratura
        {
            get { return datatimbratura; }
            set
            {
                datatimbratura = value;
                OnPropertyChanged("DataTimbratura");
            }
        }
        public TimeSpan OraTimbratura
        {
            get { return oratimbratura; }
            set
            {
                oratimbratura = value;
                OnPropertyChanged("OraTimbratura");
            }
        }
        /// <summary>
        /// Tagged LunghezzaMax(1), the same tag as GpParametriTerminale.VersoCarattereIngresso, so
        /// both direction strings share that limit.
        /// </summary>
        [LunghezzaMax(1)]
        public string Verso
        {
            get { return verso; }
            set
            {
                verso = value;
                OnPropertyChanged("Verso");
            }
        }
        /// <summary>
        /// Tagged CifreIntere(4) and non-nullable, unlike Dgpresenze.Terminale, which is an int?
        /// and can be left unset.
        /// </summary>
        [CifreIntere(4)]
        public int Terminale
        {
            get { return terminale; }
            set
            {
                terminale = value;
                OnPropertyChanged("Terminale");
            }
        }
        /// <summary>
        /// It is notified under its own name, separately from DataTimbratura, so listeners see each
        /// date change on its own.
        /// </summary>
        public DateTime DataEffettiva
        {
            get { return dataeffettiva; }
            set
            {
                dataeffettiva = value;
                OnPropertyChanged("DataEffettiva");
            }
        }
    }
}
