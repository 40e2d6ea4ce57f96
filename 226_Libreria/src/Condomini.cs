/*
 * Builds the printed description of a condominium fee instalment by appending a period label to
 * the given base description. The label is chosen from the frequency code and the instalment
 * number.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria.Model;

namespace Libreria
{
    public static class Condomini
    {
        public static string DescrizioneQuota(string descrizionequota, string tiporata, int? rata, int anno)
        {
            string out_ = string.Empty;
            // A null or zero rata, an empty code, or any code other than M, B, T, S, A and R
            // leaves the base description unchanged.
            if (!FunzioniNumeriche.IsNullOrZero(rata) && !string.IsNullOrEmpty(tiporata))
            {
                switch (tiporata)
                {
                    case "M":
                        // Monthly: the month text comes from InfoGlobali.DescrizioneMese for the
                        // given rata and year.
                        out_ = " " + InfoGlobali.DescrizioneMese(rata.Value, anno);
                        break;
                    // Bimonthly: rata 1 to 6 each name a pair of months; e.g. rata 2 with anno 7
                    // gives " MAR./APR. 0007", the year always padded to four digits.
                    case "B":
                        switch (rata)
                        {
                            case 1:
                                out_ += "GEN./FEB.";
                                break;
                            case 2:
                                out_ += "MAR./APR.";
                                break;
                            case 3:
                                out_ += "MAG./GIU.";
                                break;
                            case 4:
                                out_ += "LUG./AGO.";
                                break;
                            case 5:
                                out_ += "SET./OTT.";
                                break;
                            case 6:
                                out_ += "NOV./DIC.";
                                break;
                        }
                        // A rata outside 1 to 6 matches no case, so only two spaces and the year
                        // are appended.
                        out_ = " " + out_ + " " + anno.ToString("0000");
                        break;
                    // Quarterly, rata 1 to 4, with the same rule for an out-of-range rata.
                    case "T":
                        switch (rata)
                        {
                            case 1:
                                out_ += "GEN./FEB./MAR.";
                                break;
                            case 2:
                                out_ += "APR./MAG./GIU.";
                                break;
                            case 3:
                                out_ += "LUG./AGO./SET.";
                                break;
                            case 4:
                                out_ += "OTT./NOV./DIC.";
                                break;
                        }
                        out_ = " " + out_ + " " + anno.ToString("0000");
                        break;
                    // Half-yearly, rata 1 or 2.
                    case "S":
                        switch (rata)
                        {
                            case 1:
                                out_ += "1o SEMESTRE";
                                break;
                            case 2:
                                out_ += "2o SEMESTRE";
                                break;
                        }
                        out_ = " " + out_ + " " + anno.ToString("0000");
                        break;
                    // Yearly: only the year is added, although rata must still be non-zero to
                    // reach this point.
                    case "A":
                        out_ = " " + anno.ToString("0000");
                        break;
                    // Numbered instalment, e.g. rata 3 with anno 7 gives " - 3a RATA 0007".
                    case "R":
                        out_ = " - " + rata.ToString() + "a RATA " + anno.ToString("0000");
                        break;
                }
            }
            out_ = descrizionequota + out_;
            return out_;
        }
    }
}
