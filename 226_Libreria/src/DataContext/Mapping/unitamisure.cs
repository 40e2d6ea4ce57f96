using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class unitamisure : IEntityTypeConfiguration<Libreria.Model.unitamisure>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.unitamisure> modelBuilder)
        {
            // One unit of measure is referenced from many tables, each through bridator own key column.
            modelBuilder.HasMany(z => z.articoli)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisura);
            // Articles point to a unit twice; this second link uses htlIdUnitaMisura and bridator own
            // navigation pair, kept apart from IdUnitaMisura.
            modelBuilder.HasMany(z => z.articoli_htlIdUnitaMisura)
                .WithOne(z => z.unitamisure_htlIdUnitaMisura)
                .HasForeignKey(z => z.htlIdUnitaMisura);
            modelBuilder.HasMany(z => z.articolidistintabase)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisura);
            // The key here is IdUnitaMisure, spelled differently from the other tables.
            modelBuilder.HasMany(z => z.articoliunitamisure)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisure);
            modelBuilder.HasMany(z => z.prezzinettiarticoli)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisura);
            modelBuilder.HasMany(z => z.scontimagazzino)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisura);
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUnitaMisura);
            // Hotel movements reference the unit through IdUMScarico.
            modelBuilder.HasMany(z => z.raccordihotelmovimenti)
                .WithOne(z => z.unitamisure)
                .HasForeignKey(z => z.IdUMScarico);
        }
    }
}
