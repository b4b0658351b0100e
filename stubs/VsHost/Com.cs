// Stand-in for Visual Studio's automation objects (EnvDTE, VSLangProj): the plumbing. Every object
// the add-in sees is a Node's P, a transparent proxy that implements the node's EnvDTE interfaces and
// calls the node's public member of the same name (properties as get_X/set_X); members the add-in
// never calls are not written and throw NotSupportedException. The proxy's type is the node's class, so
// late-bound calls (IDispatch in Visual Studio) find those members too.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;

namespace VsHost
{
    public abstract class Node : MarshalByRefObject
    {
        readonly Type[] ifs;
        object p;
        protected Node(params Type[] ifs) { this.ifs = ifs; }
        /// <summary>The object handed to the add-in.</summary>
        public object P => p ?? (p = new Com(this, ifs).GetTransparentProxy());
        public static object Of(object o) =>
            o != null && RemotingServices.IsTransparentProxy(o) && RemotingServices.GetRealProxy(o) is Com c ? c.Target : o;
    }

    /// <summary>A collection node: For Each, Count and Item(1-based index or name).</summary>
    public abstract class Coll<T> : Node where T : Node
    {
        protected Coll(params Type[] ifs) : base(ifs) { }
        public abstract IEnumerable<T> All { get; }
        protected virtual string Key(T t) => null;
        public int Count => All.Count();
        public IEnumerator GetEnumerator() => All.Select(t => t.P).ToList().GetEnumerator();
        public T Find(object index)
        {
            if (index is string s) return All.FirstOrDefault(t => string.Equals(Key(t), s, StringComparison.OrdinalIgnoreCase));
            int i = Convert.ToInt32(index);
            return i >= 1 && i <= Count ? All.ElementAt(i - 1) : null;
        }
        public virtual T Item(object index) => Find(index) ?? throw new ArgumentException("No item " + index);
    }

    sealed class Com : RealProxy, IRemotingTypeInfo
    {
        static readonly Dictionary<(Type, string, int), MethodInfo> cache = new Dictionary<(Type, string, int), MethodInfo>();
        internal readonly Node Target;
        readonly Type[] ifs;
        public Com(Node target, Type[] ifs) : base(target.GetType()) { Target = target; this.ifs = ifs; }
        public string TypeName { get => Target.GetType().FullName; set { } }
        public bool CanCastTo(Type t, object o) => ifs.Any(t.IsAssignableFrom);

        public override IMessage Invoke(IMessage msg)
        {
            var call = (IMethodCallMessage)msg;
            var args = call.Args;
            var key = (Target.GetType(), call.MethodName, args.Length);
            if (!cache.TryGetValue(key, out var m))
                cache[key] = m = Target.GetType().GetMethods().FirstOrDefault(x => x.Name == call.MethodName && x.GetParameters().Length == args.Length);
            if (m == null) return new ReturnMessage(new NotSupportedException(call.MethodBase.DeclaringType.Name + "." + call.MethodName), call);
            var ps = m.GetParameters();
            for (int i = 0; i < args.Length; i++) args[i] = To(Node.Of(args[i]), ps[i].ParameterType);
            try
            {
                var r = m.Invoke(Target, args);
                for (int i = 0; i < args.Length; i++) args[i] = Out(args[i]);
                return new ReturnMessage(Out(r), args, args.Length, call.LogicalCallContext, call);
            }
            catch (TargetInvocationException e) { return new ReturnMessage(e.InnerException, call); }
        }

        static object Out(object o) => o is Node n ? n.P : o;
        static object To(object a, Type t)
        {
            if (t.IsByRef) t = t.GetElementType();
            if (a == null || a == Missing.Value || t.IsInstanceOfType(a)) return a == Missing.Value && t != typeof(object) ? null : a;
            if (t.IsEnum) return Enum.ToObject(t, a);
            return a is IConvertible ? Convert.ChangeType(a, t) : a;
        }
    }
}
