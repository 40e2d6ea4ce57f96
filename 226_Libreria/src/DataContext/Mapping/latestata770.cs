/*
 * Configures the 770 header entity's links. It refers to an aziende row through IdAzienda and an
 * anagrafica row through IdAnagrafica, and it owns detail rows through IdTestata.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class latestata770 : IEntityTypeConfiguration<Libreria.Model.latestata770>
    {
  

        #region Public Members
        public void Configure(EntityTypeBuilder<Libreria.Model.latestata770> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.latestata770).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.latestata770).HasForeignKey(z => z.IdAnagrafica);


            // Mirrors the relationship declared from the detail side, so both sides must keep the
            // same navigations and key.
            modelBuilder.HasMany(z => z.ladettaglio770).WithOne(z => z.latestata770).HasForeignKey(z => z.IdTestata);
        }
        #endregion
    }
}
