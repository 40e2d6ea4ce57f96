/*
 * Gives each aziendeentireferenteunico row one parent aziendeenti through IdAziendeEnti, and a
 * collection of cedolinidmag rows that point back through IdAziendeEntiReferenteUnico.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The single contact for a body, with bridator cedolinidmag rows.
    /// </summary>
    public class aziendeentireferenteunico : IEntityTypeConfiguration<Libreria.Model.aziendeentireferenteunico>
    {
        /// <summary>
        /// The parent link is the same relationship that aziendeenti configures with HasMany, and
        /// both sides use IdAziendeEnti.
        /// </summary>
        public void Configure(EntityTypeBuilder<Model.aziendeentireferenteunico> modelBuilder)
        {//inverso
            //aziendeenti->aziendeentireferenteunico
            modelBuilder.HasOne(z => z.aziendeenti).WithMany(z => z.aziendeentireferenteunico).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.cedolinidmag).WithOne(z => z.aziendeentireferenteunico).HasForeignKey(z => z.IdAziendeEntiReferenteUnico);
        }
    }
}
