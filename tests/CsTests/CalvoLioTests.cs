using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.InteropServices.ComTypes;
using Xunit;

namespace CsTests
{
	// 006_CalvoLio's job: the event providers that advise sinks on a control's connection point.
	public class CalvoLioTests
	{
		// A connection point that records the cookies handed out and taken back.
		class Point : IConnectionPointContainer, IConnectionPoint
		{
			public List<int> Advised = new List<int>(), Unadvised = new List<int>();
			public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = this; }
			public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
			public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
			public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }
			public void Advise(object pUnkSink, out int pdwCookie) { Advised.Add(pdwCookie = Advised.Count + 1); }
			public void Unadvise(int dwCookie) { Unadvised.Add(dwCookie); }
			public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
		}

		[Fact]
		public void DisposeUnadvisesEverySubscribedSink()
		{
			Type[] providers = typeof(CalvoLio._INCTEqualizer2Events_SinkHelper).Assembly.GetTypes().Where(t => t.Name.EndsWith("_EventProvider")).ToArray();
			Assert.Equal(10, providers.Length);
			foreach (Type type in providers)
			{
				Point point = new Point();
				object provider = Activator.CreateInstance(type, point);
				foreach (var add in type.GetMethods().Where(m => m.Name.StartsWith("add_")))
				{
					Type handler = add.GetParameters()[0].ParameterType;
					var args = handler.GetMethod("Invoke").GetParameters().Select(p => Expression.Parameter(p.ParameterType));
					add.Invoke(provider, new object[] { Expression.Lambda(handler, Expression.Empty(), args).Compile() });
				}
				((IDisposable)provider).Dispose();
				Assert.NotEmpty(point.Advised);
				Assert.True(point.Advised.SequenceEqual(point.Unadvised), type.Name);
			}
		}
	}
}
