namespace RALNELIA.p760.Base.Doap_Tra760
{
    // The codes that the 760 transfer writes into the returns and its log by name and that no file
    // held, with only the members it calls.

    /// <summary>Model of the return (SocEnte): 0 companies, 1 bodies, as the log prints S and E.</summary>
    internal enum Quadro760
    {
        NON_Ente = 0,
        Ente = 1
    }

    /// <summary>
    /// Why an IRAP section was not transferred (_intFlagQuadroChiuso, the log message number that
    /// replaces the success line); numbered after the log's other messages (0 to 23).
    /// </summary>
    internal enum Dich760QuadroChiusoIrap
    {
        TrasfGEIENonPossibile = 24,
        TrasfEnte760FormaIntNonPossibile = 25
    }

    /// <summary>Origin of an amount row: 1 for the rows of the IRAP/IS files, as the deletion of
    /// the 832 rows before a new transfer selects them (Provenienza = 1).</summary>
    internal enum ProvenienzaImporti760
    {
        ValoriIrap = 1
    }

    /// <summary>How a section row was inserted (TipoIns): 1 by hand, 2 by the transfer.</summary>
    internal enum Add760
    {
        Manuale = 1
    }

    /// <summary>Rate given by hand on a regional row (AliManuale).</summary>
    internal enum Aliquota760
    {
        Manuale = 1
    }

    /// <summary>State of the calculation of a section (Calc_Q).</summary>
    internal enum Calc_Q
    {
        Calcolata = 1
    }
}
