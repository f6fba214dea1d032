/*
 * Keeps NullableSingle values in a list built on CollectionBase: the typed members pass each call
 * on to the inherited List, and the hooks CollectionBase runs before a change throw
 * ArgumentException for any object that is not a NullableSingle. Because the typed methods only
 * accept NullableSingle, these checks matter mostly for callers that reach the collection through
 * its untyped IList interface.
 */
namespace IxlaZo.Common.Collections
{
   using System;
   using System.Collections;

   /// <summary>
   /// Provides a strongly typed list of NullableSingle objects.
   /// </summary>
   public class NullableSingleCollection : CollectionBase
   {
      public NullableSingle this[int index]
      {
         get
         {
            // The cast holds because every stored item passed the type checks below before it was
            // added.
            return (NullableSingle)this.List[index];
         }
         set
         {
            this.List[index] = value;
         }
      }

      public int Add(NullableSingle value)
      {
         // Returns the index at which the value was appended.
         return this.List.Add(value);
      }

      public int IndexOf(NullableSingle value)
      {
         return this.List.IndexOf(value);
      }

      public void Insert(int index, NullableSingle value)
      {
         this.List.Insert(index, value);
      }

      public void Remove(NullableSingle value)
      {
         // CollectionBase validates the value first, then throws if it is not in the list.
         this.List.Remove(value);
      }

      public bool Contains(NullableSingle value)
      {
         // If value is not of type NullableSingle, this will return false.
         return (this.List.Contains(value));
      }

      protected override void OnInsert(int index, object value)
      {
         if (value is NullableSingle)
         {
            return;            
         }
         else
         {
            throw new ArgumentException(@"value must be of type NullableSingle.", "value");
         }
      }

      protected override void OnRemove(int index, object value)
      {
         if (value is NullableSingle)
         {
            return;
         }
         else
         {
            throw new ArgumentException(@"value must be of type NullableSingle.", "value");
         }
      }

      protected override void OnSet(int index, object oldValue, object newValue)
      {
         if (newValue is NullableSingle)
         {
            return;
         }
         else
         {
            throw new ArgumentException(@"newValue must be of type NullableSingle.", "newValue");
         }
      }

      /// <summary>
      /// CollectionBase calls this before OnInsert, OnSet and OnRemove, so a null reference, which
      /// fails the is test, is rejected here first.
      /// </summary>
      protected override void OnValidate(object value)
      {
         if (value is NullableSingle)
         {
            return;
         }
         else
         {
            throw new ArgumentException(@"value must be of type NullableSingle.");
         }
      }

      public NullableSingleCollection()
      {
         // No initialization code required.
      }
   }
}
