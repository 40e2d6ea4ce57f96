/*
 * Tells EF Core how to store the worker payroll record described on the class, with four parent
 * links by foreign key and three child collections that all point back through
 * IdDatiEdiliLavoratore. It also sets decimal sizes for every amount and hour field. EF Core
 * applies it while building the model, so edits here change the mapped schema rather than query
 * logic.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the per-worker construction payroll record, linked to company, entity, employment
    /// relationship and bridator variant, with site, sickness and recovery rows beneath it.
    /// </summary>
    public class datiedililavoratore : IEntityTypeConfiguration<Model.datiedililavoratore>
    {
        public void Configure(EntityTypeBuilder<Model.datiedililavoratore> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende)
               .WithMany(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdAzienda);

            // The entity link goes through IdEnte and the variant link below through
            // IdRapportoLavoroVariante; key names do not follow the navigation names, so check the
            // model property when adding a link.
            modelBuilder.HasOne(z => z.aziendeenti)
               .WithMany(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdEnte);

            modelBuilder.HasOne(z => z.rapportilavoro)
               .WithMany(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdRapportoLavoro);

            modelBuilder.HasOne(z => z.rapportilavorovarianti)
               .WithMany(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdRapportoLavoroVariante);

            // The three child collections share the key name IdDatiEdiliLavoratore, each on its
            // own child type.
            modelBuilder.HasMany(z => z.datiedililavorocantiere)
               .WithOne(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdDatiEdiliLavoratore);

            modelBuilder.HasMany(z => z.datiedilimalattia)
               .WithOne(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdDatiEdiliLavoratore);

            modelBuilder.HasMany(z => z.datiedilirecupprevcompl)
               .WithOne(z => z.datiedililavoratore)
               .HasForeignKey(z => z.IdDatiEdiliLavoratore);

            // Money amounts use decimal(7,2), which allows up to five integer digits and two
            // decimals, so 12345.67 fits but 123456.00 does not.
            modelBuilder.Property(x => x.ImportoRimborsoCIG).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImponibileGNF).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImponibileContributivo).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImponibileContrSanz).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImponibileTFR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImponibileINPS).HasPrecision(7, 2);

            // Hour counts use decimal(5,2) and hold at most 999.99, for example 8.50 hours.
            modelBuilder.Property(x => x.OreMalattia).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreCarenza).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreFerie).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreCig).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OrePermessiNonRetribuiti).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreCongedi).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreAssenzeGiustificate).HasPrecision(5, 2);

            // Accrual amounts share the money size, so an accrual above 99999.99 will not fit the
            // column.
            modelBuilder.Property(x => x.AccantonamentoGNF).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AccantonamentoGNFMalInf).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AccantonamentoRiposiAnnui).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AccantonamentoFerie).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AnticipoAccantonamento).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributoLavoratore).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ContributoVolontario).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ContributoDitta).HasPrecision(7, 2);
            modelBuilder.Property(x => x.QuotaTFR).HasPrecision(7, 2);
            modelBuilder.Property(x => x.TFRDaVersare).HasPrecision(7, 2);
            // TFRGiorniLavorabili is sized like the amounts around it at (7,2), not like the (5,2)
            // hour fields.
            modelBuilder.Property(x => x.TFRGiorniLavorabili).HasPrecision(7, 2);
            modelBuilder.Property(x => x.TFRImportoFAP).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ContributoAnce).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ContributoPrevedi).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ContributoApe).HasPrecision(7, 2);

            // These later fields mix the two sizes: the hour counts stay at (5,2) and
            // FondoSanitarioNazionale at (7,2). A new field should copy the size of its kind
            // rather than that of its neighbours.
            modelBuilder.Property(x => x.OrePermessi).HasPrecision(5, 2);
            modelBuilder.Property(x => x.FondoSanitarioNazionale).HasPrecision(7, 2);
            modelBuilder.Property(x => x.OrePermessiSanzionabili).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreCigAltro).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreAltraCassa).HasPrecision(5, 2);
        }
    }

}
