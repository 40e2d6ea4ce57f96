using DocumentFormat.OpenXml.Presentation;
using Irap.Model;
using Irap.Tools;
using Libreria;
using Libreria.Data;
using Libreria.Eccezioni;
using Libreria.Model;
using Libreria.Tools.Stampe.Model;
using Libreria.Tools.Stampe.OpenXml;
using LibreriaPaghe.Data;
using LibreriaPaghe.Tools.Stampe;
using LibreriaPaghe.Tools.Stampe.pdfreports;
using LibreriaPaghe.Tools.Stampe.PDFReports;
using LibreriaPaghe.Tools.Stampe.PdfReports;
using MenuPaghe.Pdf;
using Microsoft.Office.Interop.Excel;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using System.ComponentModel.DataAnnotations;
using Excel = Microsoft.Office.Interop.Excel;
using System.DirectoryServices;
using System.Runtime.Versioning;
using static Main.MClass;
using ClosedXML.Excel;
using DocumentFormat.OpenXml.Office2010.Excel;
using GestioneAnagrafica.Classi.Anticipi;
using GestioneAnagrafica.Data;
using LibreriaPaghe.Tools;
using Office = Microsoft.Office.Core;
using DocumentFormat.OpenXml.Spreadsheet;

namespace Irap.DataAccess
{
    public partial class IrapProvider:ZENRELORModel
    {
        #region "DATABASE"
        /// <summary>
        /// Takes no arguments and adds no setup of bridator own. The parameterless ZENRELORModel constructor
        /// runs first, so that is where any initialisation of this provider happens. Keeping it
        /// public and parameterless allows creating the provider with a plain new call.
        /// </summary>
        public IrapProvider()
        {
        }
        #endregion
    }

}
