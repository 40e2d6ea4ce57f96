/*
 * Builds a PDF by stamping text onto a template PDF. The template comes from a resource embedded
 * in LibreriaPDF.dll, from the shared folder named in InfoGlobali, or from a full path. A
 * PdfStamper writes its output into memoryPdfStream. Every drawing call targets the page held in
 * pagina, which starts at 1 and is moved with VaiAllaPagina or NuovaPagina. The row/column
 * overloads turn a grid position into points and then pass it to the coordinate overload, which
 * draws with the current font. ChiudiClonePdf and StreamPdf both close the stamper, so all text
 * must be added before either one is called.
 */
using System;
using iTextSharp.text.pdf;
using iTextSharp.text;

namespace LibreriaPDF
{
    // Questa classe consente di creare un output PDF basato su un modello
    // Si comincia creando il Pdf a partire da un modello aggiungendo delle linee (max 70 per foglio)
    // Il PDF può essere restituito tramite un memoryStream o memorizzato su file
    // Nomefile:string = nome del modello da caricare
    // Lun:int = Dimensioni di 1 foglio del PDF può essere 70 o 49
    public class ClonePdf
    {
        #region Variabili Locali

        /// <summary>
        /// 1-based page number passed to GetOverContent by every drawing call; the caller must keep
        /// it within the template's pages.
        /// </summary>
        private int pagina;

        public int Pagina
        { get { return pagina; } set { pagina = value; } }

        private string outputfile;
        /// <summary>
        /// Path that ChiudiClonePdf creates or overwrites; it must be set before that call.
        /// </summary>
        public string OutputFile
        { get { return outputfile; } set { outputfile = value; } }

        /// <summary>
        /// Global offset in points, added to every row/column position together with any per-call
        /// offset; SpostamentoY works the same way vertically.
        /// </summary>
        public float SpostamentoX
        { get { return spostamentox; } set { spostamentox = value; } }

        public float SpostamentoY
        { get { return spostamentoy; } set { spostamentoy = value; } }

        int lunpdf;
        /// <summary>
        /// Only the value 49 changes behaviour: the row/column conversion then starts from 581
        /// instead of 832. Constructors that take no size set 70.
        /// </summary>
        public int LunPdf
        { get { return lunpdf; } set { lunpdf = value; } }

        /// <summary>
        /// Loads the library assembly from the same path the resource-based constructors use and
        /// reports whether the resource "LibreriaPDF.Modelli.&lt;nomefile&gt;.PDF" is present, so
        /// callers can check before constructing.
        /// </summary>
        public static bool ExistsPdf(string nomefile)
        {
            // The default path is LibreriaPDF.dll in the current working directory; in debug mode
            // it is rebuilt from InfoGlobali.PathDebug and InfoGlobali.Framework.
            string assemblydir = Environment.CurrentDirectory.ToString() + "\\LibreriaPDF.dll";

            if (Libreria.InfoGlobali.ModalitaDebug)
            {
                string Percorso = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaPDF\\bin\\debug\\" + Libreria.InfoGlobali.Framework + "LibreriaPDF.dll";
                assemblydir = Percorso;
            }

            System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(assemblydir);
            var stream = assembly.GetManifestResourceStream("LibreriaPDF.Modelli." + nomefile + ".PDF");
            return (stream != null);
        }
        /// <summary>
        /// The template stream and the memory stream receiving the stamped PDF are shared by every
        /// method for the life of the instance.
        /// </summary>
        System.IO.Stream inputPdfStream = null;
        System.IO.MemoryStream memoryPdfStream = new System.IO.MemoryStream();
        PdfStamper stamper = null;

        /// <summary>
        /// Font used by every text call until CambiaCarattere or RipristinaCarattere replaces it;
        /// it starts as black Courier 12.
        /// </summary>
        iTextSharp.text.Font fontbase = FontFactory.GetFont("Courier", 12, Font.NORMAL, new BaseColor(0, 0, 0));

        private float spostamentox;
        private float spostamentoy;

        #endregion Variabili Locali

        #region Metodi Pubblici

        /// <summary>
        /// Opens the embedded template and records lun as the page-size mode, which affects only
        /// the row/column overloads.
        /// </summary>
        public ClonePdf(string nomefile, int lun)
        {
            LunPdf = lun;
            string assemblydir = Environment.CurrentDirectory.ToString() + "\\LibreriaPDF.dll";

            if (Libreria.InfoGlobali.ModalitaDebug)
            {
                string Percorso = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaPDF\\bin\\debug\\" + Libreria.InfoGlobali.Framework + "LibreriaPDF.dll";
                assemblydir = Percorso;
            }

            System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(assemblydir);

            inputPdfStream = assembly.GetManifestResourceStream("LibreriaPDF.Modelli." + nomefile + ".PDF");
            this.stamper = new PdfStamper(new PdfReader(inputPdfStream), memoryPdfStream);

            pagina = 1;
        }

        /// <summary>
        /// Same as the previous constructor, but the size mode is fixed at 70.
        /// </summary>
        public ClonePdf(string nomefile)
        {
            string assemblydir = Environment.CurrentDirectory.ToString() + "\\LibreriaPDF.dll";

            if (Libreria.InfoGlobali.ModalitaDebug)
            {
                string Percorso = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaPDF\\bin\\debug\\" + Libreria.InfoGlobali.Framework + "LibreriaPDF.dll";
                assemblydir = Percorso;
            }

            System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(assemblydir);

            inputPdfStream = assembly.GetManifestResourceStream("LibreriaPDF.Modelli." + nomefile + ".PDF");
            this.stamper = new PdfStamper(new PdfReader(inputPdfStream), memoryPdfStream);

            pagina = 1;
            LunPdf = 70;
        }

        /// <summary>
        /// Reads \\NomeServer\NomeCartellaCondivisa\Immagini\&lt;nomefile&gt;.PDF; swesterno only
        /// selects this overload and its value is never read.
        /// </summary>
        public ClonePdf(string nomefile, bool swesterno)
        {
            this.stamper = new PdfStamper(new PdfReader(@"\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\" + nomefile + ".PDF"), memoryPdfStream);
            pagina = 1;
            LunPdf = 70;
        }

        /// <summary>
        /// Neither flag is read; they only distinguish this overload, which takes a complete file
        /// path.
        /// </summary>
        public ClonePdf(string nomefile, bool swesterno, bool swnoimmagini)
        {
            //percorso e nome completo passati in nomefile

            this.stamper = new PdfStamper(new PdfReader(@nomefile), memoryPdfStream);

            pagina = 1;
            LunPdf = 70;
        }

        /// <summary>
        /// These shorthand overloads draw with rotation 0, aligned left or right.
        /// </summary>
        public void AggiuntiTesto(string testo, float x, float y)
        { AggiuntiTesto(testo, x, y, 0, false); }

        public void AggiuntiTesto(string testo, float x, float y, bool swallineaadestra)
        { AggiuntiTesto(testo, x, y, 0, swallineaadestra); }

        public void AggiuntiTesto(int colonna, int riga, string testo)
        { AggiuntiTesto(colonna, riga, testo, 0, 0, false); }

        public void AggiuntiTesto(int colonna, int riga, string testo, bool swallineaadestra)
        { AggiuntiTesto(colonna, riga, testo, 0, 0, swallineaadestra); }

        /// <summary>
        /// Left-aligned text at a row and column, moved across by the given offset in points.
        /// </summary>
        public void AggiuntiTesto(int colonna, int riga, string testo, float spostax)
        { AggiuntiTesto(colonna, riga, testo, spostax, 0, false); }

        public void AggiuntiTesto(int colonna, int riga, string testo, float spostax, float spostay)
        { AggiuntiTesto(colonna, riga, testo, spostax, spostay, false); }

        /// <summary>
        /// Each row moves 12 points down and each column 8 points across. Example with LunPdf 70,
        /// colonna 3, riga 5 and no offsets: iy = 832 - 4*12 = 784 and ix = 3*8 - 7 = 17.
        /// </summary>
        public void AggiuntiTesto(int colonna, int riga, string testo, float spostax, float spostay, bool swallineaadestra)
        {
            int h = 832;
            if (LunPdf == 49) h = 581;

            float iy = h - ((riga - 1) * 12) + SpostamentoY + spostay;
            float ix = colonna * 8 - 7 + SpostamentoX + spostax;

            AggiuntiTesto(testo, ix, iy, 0, swallineaadestra);
        }

        /// <summary>
        /// Despite bridator name, swcentrato is ignored: text is always centred here, and the per-call
        /// offsets are not applied.
        /// </summary>
        public void AggiuntiTesto(int colonna, int riga, string testo, bool swcentrato, int rotazione)
        {
            int h = 832;
            if (LunPdf == 49) h = 581;

            float iy = h - ((riga - 1) * 12) + SpostamentoY;
            float ix = colonna * 8 - 7 + SpostamentoX;

            // Passing null as the alignment selects centred text; rotazione is passed on as the
            // rotation angle.
            AggiuntiTesto(testo, ix, iy, rotazione, null);
        }

        /// <summary>
        /// The alignment comes from the nullable flag: true gives right, false gives left and null
        /// gives centre. GetOverContent draws above the template's existing content on page pagina.
        /// </summary>
        public void AggiuntiTesto(string testo, float x, float y, float rotazione, bool? swallineaadestra)
        {
            PdfContentByte cb = stamper.GetOverContent(pagina);

            int alignamento = Element.ALIGN_LEFT;
            if (swallineaadestra == true) alignamento = Element.ALIGN_RIGHT;
            else if (swallineaadestra == null) alignamento = Element.ALIGN_CENTER;

            ColumnText.ShowTextAligned(cb, alignamento, new Phrase(testo, fontbase), x, y, rotazione);
        }

        /// <summary>
        /// Affects only calls made after it; no colour is given here, unlike the starting font.
        /// </summary>
        public void CambiaCarattere(string fontfamily, float size)
        { fontbase = FontFactory.GetFont(fontfamily, size, Font.NORMAL); }

        /// <summary>
        /// swbold is not read; this overload always creates a bold font.
        /// </summary>
        public void CambiaCarattere(string fontfamily, float size, bool swbold)
        { fontbase = FontFactory.GetFont(fontfamily, size, Font.BOLD); }

        /// <summary>
        /// Restores Courier 12 normal but passes no colour, unlike the font the instance starts
        /// with.
        /// </summary>
        public void RipristinaCarattere()
        { fontbase = FontFactory.GetFont("Courier", 12, Font.NORMAL); }

        /// <summary>
        /// The stamper must be closed first so that memoryPdfStream holds the complete PDF; the
        /// bytes are then written to OutputFile with FileMode.Create, replacing any existing file.
        /// </summary>
        public void ChiudiClonePdf()
        {
            stamper.Close();
            byte[] pdfBytes = memoryPdfStream.ToArray();
            System.IO.FileStream fs = new System.IO.FileStream(OutputFile, System.IO.FileMode.Create);
            fs.Write(pdfBytes, 0, pdfBytes.Length);
            fs.Flush();
            fs.Close();
        }


        /// <summary>
        /// Closes the stamper and hands back the same memory stream; no further text can be stamped
        /// after this.
        /// </summary>
        public System.IO.MemoryStream StreamPdf()
        {
            stamper.Close();
            return memoryPdfStream;
        }

        /// <summary>
        /// Only selects the page used by the next drawing calls.
        /// </summary>
        public void VaiAllaPagina(int pagina)
        { this.pagina = pagina; }

        /// <summary>
        /// Only advances the counter; no page is added to the template.
        /// </summary>
        public void NuovaPagina()
        { pagina += 1; }

        /// <summary>
        /// Draws the text in 16-point grey Courier, centred on point (310, 420) and turned 45
        /// degrees. SaveState and RestoreState stop the opacity and colour settings from affecting
        /// later drawing on the same page.
        /// </summary>
        public void AggiungiWaterMark(string testo)
        {
            PdfContentByte cb = stamper.GetOverContent(pagina);
            //Set font and transparency
            BaseFont baseFont = BaseFont.CreateFont("Times-Roman", "Cp1252", false);
            PdfGState gState = new PdfGState()
            {
                // fill
                FillOpacity = 1.0f,
                // stroke
                StrokeOpacity = 0.30f
            };

            cb.SaveState();
            cb.SetGState(gState);
            cb.SetColorFill(new BaseColor(64, 64, 64));
            cb.BeginText();
            cb.SetFontAndSize(BaseFont.CreateFont("Courier", BaseFont.CP1252, true), 16F);
            int textWidth = 310;    //Centered in the middle of the page
            int textHeight = 420;   //Centered in the middle of the page
            cb.ShowTextAligned(Element.ALIGN_CENTER, testo, textWidth, textHeight, 45);
            cb.EndText();
            cb.RestoreState();
        }

        #endregion Metodi Pubblici
    }
}
