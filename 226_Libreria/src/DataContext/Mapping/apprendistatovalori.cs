using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// Mapping di apprendistatovalori
/// </summary>
public class apprendistatovalori : IEntityTypeConfiguration<Model.apprendistatovalori>  {
    /// <summary>
    /// HasPrecision(6, 2) limits Valore to four digits before the decimal point and two after, so
    /// the largest value is 9999.99. Each value row is tied to one apprendistatoanzianita, one
    /// elementiretributivi and one livelli through these foreign keys.
    /// </summary>
    public void Configure(EntityTypeBuilder<Model.apprendistatovalori> modelBuilder) {

        /// <summary>
        /// Relazione con apprendistatoanzianita
        /// </summary>
        modelBuilder.HasOne(z => z.apprendistatoanzianita).WithMany(z => z.apprendistatovalori).HasForeignKey(z => z.IdApprendistatoAnzianita);
        
        /// <summary>
        /// Relazione con elementiretributivi
        /// </summary>
        modelBuilder.HasOne(z => z.elementiretributivi).WithMany(z => z.apprendistatovalori).HasForeignKey(z => z.IdElemento);

        /// <summary>
        /// Relazione con livelli
        /// </summary>
        modelBuilder.HasOne(z => z.livelli).WithMany(z => z.apprendistatovalori).HasForeignKey(z => z.IdLivello);

        /// <summary>
        /// Precision per Valore
        /// </summary>
        modelBuilder.Property(x => x.Valore).HasPrecision(6, 2);

    }

}
