/*
 * Configures Entity Framework Core relationships for the apprendistatodecorrenze entity. Each row
 * references one apprendistato through IdApprendistato and one livelli through IdLivello. It is
 * the parent of many apprendistatoanzianita rows, keyed by IdApprendistatoDecorrenze.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.Design;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// Mapping di apprendistatodecorrenze
/// </summary>
public class apprendistatodecorrenze : IEntityTypeConfiguration<Model.apprendistatodecorrenze>  {
    /// <summary>
    /// Each call names the navigation on both sides, which ties the two into one relationship with
    /// the stated foreign key property.
    /// </summary>
    public void Configure(EntityTypeBuilder<Model.apprendistatodecorrenze> modelBuilder) {

        /// <summary>
        /// Relazione con apprendistato
        /// </summary>
        modelBuilder.HasOne(z => z.apprendistato).WithMany(z => z.apprendistatodecorrenze).HasForeignKey(z => z.IdApprendistato);

        /// <summary>
        /// Relazione con livelli
        /// </summary>
        modelBuilder.HasOne(z => z.livelli).WithMany(z => z.apprendistatodecorrenze).HasForeignKey(z => z.IdLivello);

        /// <summary>
        /// Relazione con apprendistatoanzianita
        /// </summary>
        modelBuilder.HasMany(z => z.apprendistatoanzianita).WithOne(z => z.apprendistatodecorrenze).HasForeignKey(z => z.IdApprendistatoDecorrenze);
        
    }

}
