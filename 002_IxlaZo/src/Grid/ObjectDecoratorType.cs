/*
 * A TypeDelegator whose InvokeMember overloads ignore every argument and return a new empty
 * ArrayList, so reflective member calls through this type never reach the wrapped type.
 */
using System;
using System.Reflection;

namespace IxlaZo.Grid
{
    public class ObjectDecoratorType : TypeDelegator
    {
        public ObjectDecoratorType(Type type)
            : base(type)
        {
            this.type = type;
        }

        public object InvokeMember(String name, BindingFlags invokeAttr, Binder binder, Object target, Object[] args)
        {
            return new System.Collections.ArrayList();
        }

        public object InvokeMember(String name, BindingFlags invokeAttr, Binder binder, Object target, Object[] args, ParameterModifier[] modifiers)
        {
            return new System.Collections.ArrayList() ;
        }

        /// <summary>
        /// Only this overload overrides. Calls to the shorter overloads through a plain Type
        /// reference end up here, because Type forwards them to this eight-parameter version.
        /// </summary>
        public override object InvokeMember(String name, BindingFlags invokeAttr, Binder binder, Object target, Object[] args, ParameterModifier[] modifiers, System.Globalization.CultureInfo culture, String[] namedParameters)
        {
            return new System.Collections.ArrayList() ;
        }

        private Type type;
    }
}
