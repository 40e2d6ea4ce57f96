/*
 * Declares a plain data holder pairing two settable strings, Nome and Valore, with no logic or
 * validation of its own.
 */
using System.Windows;

using System.Windows.Controls.Primitives;

using System.Windows.Controls;



using System.Printing;





using System.Xml.Serialization;




using System.Security.Principal;



using static System.Net.Mime.MediaTypeNames;



using Microsoft.SqlServer.Management.Smo;



using System.Data.SqlClient;
using System.ServiceProcess;
using Microsoft.SqlServer.Management.Common;
using System.Linq.Expressions;
using System.Windows.Automation;

using System.IO.Packaging;
using Microsoft.Win32;
using System.Net.Http;
using System.Dynamic;
using Controlli;
using Libreria;
using LibreriaWS;
using LoginUtente;
using System.ComponentModel.DataAnnotations;

using System.Net.Sockets;




using System.Data.Common;

using Microsoft.EntityFrameworkCore;

namespace Main
{
    /// <summary>
    /// Only the default constructor exists, so both properties stay null until a caller assigns
    /// them.
    /// </summary>
    public class ParametriReport
    {
        /// <summary>
        /// Any string is accepted here, including null or empty.
        /// </summary>
        public string Nome { get; set; }
        /// <summary>
        /// The value is stored as text, and the class does no conversion to other types.
        /// </summary>
        public string Valore { get; set; }
    }
}
