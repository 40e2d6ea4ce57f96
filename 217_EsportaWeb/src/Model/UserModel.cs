/*
 * Defines user and response data shapes: datiutenti extends Risposta with a consultant and a list
 * of datiazienda, each pairing a company user with its employee users, and RegisterModel carries
 * registration fields.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace EsportaWeb.Model
{
    public class user
    {
        public string username { get; set; }
        public string ragionprinevane { get; set; }
        public string roles { get; set; }
    }

    public class datiazienda
    {
        public user azienda { get; set; }
        public List<user> dipendenti { get; set; }
        public datiazienda()
        {
            // Starts empty, so employees can be added at once without a null check.
            dipendenti = new List<user>();
        }
    }
    public class Risposta
    {
        public string esito { get; set; }
        public string errori { get; set; }
    }


    public class datiutenti : Risposta
    {
        public user consulente { get; set; }
        /// <summary>
        /// Get-only and filled in the constructor, so it is never null; callers add entries instead
        /// of replacing the list.
        /// </summary>
        public List<datiazienda> aziende { get; }
        public datiutenti()
        {
            aziende = new List<datiazienda>();
        }
    }
    public class RegisterModel
    {

        public string username { get; set; }
        public string password { get; set; }
        public string email { get; set; }

        public string ragionprinevane { get; set; }
        public string licenzauso { get; set; }
        public string role { get; set; }
        public string consulente { get; set; }
        public string azienda { get; set; }
    }
}
