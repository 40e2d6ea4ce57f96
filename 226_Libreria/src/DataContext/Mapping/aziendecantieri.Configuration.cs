/*
 * Configures aziendecantieri with one parent link to aziende through IdAzienda, and nine
 * one-to-many collections whose rows point back to it. Each HasMany call names the collection on
 * this entity, the reference on the child and the child's key property, so renaming any of them
 * means changing the matching lambda here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;


namespace Libreria.DataContext.Mapping
{
    public class aziendecantieri : IEntityTypeConfiguration<Libreria.Model.aziendecantieri>
    {
        public void Configure(EntityTypeBuilder<Model.aziendecantieri> modelBuilder)
        {//inverso
            //aziendecantieri->aziendeappaltocommessa
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendecantieri).HasForeignKey(z => z.IdAzienda);
            // Naming the inverse navigation in WithOne makes EF Core treat both navigations as one
            // relationship instead of adding a second one with a shadow key.
            modelBuilder.HasMany(z => z.aziendeappaltocommessa).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.Cantiere);
            // Every dependent table reaches bridator site through an IdCantiere column. Only
            // aziendeappaltocommessa uses Cantiere as bridator key name.
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.sezionaliiva).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.primanota).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.movimenticosti).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.corrispettiviconti).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.raccordihotel).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
            // These lambdas compile only while each child type keeps an aziendecantieri reference
            // and an IdCantiere property.
            modelBuilder.HasMany(z => z.cespitianagrafica).WithOne(z => z.aziendecantieri).HasForeignKey(z => z.IdCantiere);
        }
    }
}
