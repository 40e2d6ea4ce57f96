/*
 * Holds a working date and nullable Enoweb account fields. Each setter stores its value and then
 * calls the inherited OnPropertyChanged with the property's name on every assignment.
 */
using Libreria;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;
using System;

namespace EnoWeb.Model
{
    public class Obvitix : ZENRELORModel
    {
        int _Id;
        DateTime _DataLavoro;
        int? _EnowebIdAzienda;
        string _EnowebLogin;
        string _EnowebPassword;

        public int Id
        {
            get { return _Id; }
            set { _Id = value; OnPropertyChanged("Id");  }
        }

        public DateTime DataLavoro
        {
            get { return _DataLavoro; }
            set { _DataLavoro = value; OnPropertyChanged("DataLavoro");  }
        }

        /// <summary>
        /// EnowebIdAzienda is marked CifreIntere(6), but the setter itself stores any int or null
        /// without checking its digits.
        /// </summary>
        [CifreIntere(6)]
        public int? EnowebIdAzienda
        {
            get { return _EnowebIdAzienda; }
            set { _EnowebIdAzienda = value; OnPropertyChanged("EnowebIdAzienda"); }
        }

        /// <summary>
        /// Login and password both carry LunghezzaMax(20) and are stored as given, null included.
        /// </summary>
        [LunghezzaMax(20)]
        public string EnowebLogin
        {
            get { return _EnowebLogin; }
            set { _EnowebLogin = value; OnPropertyChanged("EnowebLogin"); }
        }

        [LunghezzaMax(20)]
        public string EnowebPassword
        {
            get { return _EnowebPassword; }
            set { _EnowebPassword = value; OnPropertyChanged("EnowebPassword"); }
        }
    }
}
