/*
 * Supports XML expressions: reading or writing the value or an attribute of the first element in a
 * sequence, building attributes, and dropping namespace declarations an element no longer needs.
 * CreateNamespaceAttribute tags each declaration with its XNamespace as an annotation.
 * RemoveNamespaceAttributes acts only on declarations carrying that tag. It checks them against
 * the prefixes already in scope, then against a shared list of declarations collected so far. The
 * closure class holds those three inputs so that the removal can run as a per-item callback.
 */
using System;
using System.CodeDom.Compiler;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Xml.Linq;

namespace WindowsApplication1.My
{
	[DebuggerNonUserCode]
	[EditorBrowsable(EditorBrowsableState.Never)]
	sealed partial class InternalXmlHelper
	{
		[EditorBrowsable(EditorBrowsableState.Never)]
		InternalXmlHelper()
		{
		}

		[SpecialName]
		public static string get_Value(IEnumerable<XElement> source)
		{
			// The loop returns on its first pass, so only the first element counts. An empty
			// sequence yields null.
			foreach (XElement element in source)
			{
				return element.Value;
			}
			return null;
		}

		[SpecialName]
		public static void set_Value(IEnumerable<XElement> source, string value)
		{
			// Only the first element is written. An empty sequence leaves everything unchanged.
			foreach (XElement element in source)
			{
				element.Value = value;
				break;
			}
		}

		[SpecialName]
		public static string get_AttributeValue(IEnumerable<XElement> source, XName name)
		{
			foreach (XElement element in source)
			{
				// The string cast turns a missing attribute into null instead of throwing.
				return (string)element.Attribute(name);
			}
			return null;
		}

		[SpecialName]
		public static void set_AttributeValue(IEnumerable<XElement> source, XName name, string value)
		{
			foreach (XElement element in source)
			{
				element.SetAttributeValue(name, value);
				break;
			}
		}

		[SpecialName]
		public static string get_AttributeValue(XElement source, XName name)
		{
			return (string)source.Attribute(name);
		}

		[SpecialName]
		public static void set_AttributeValue(XElement source, XName name, string value)
		{
			source.SetAttributeValue(name, value);
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public static XAttribute CreateAttribute(XName name, object value)
		{
			// A null value gives no attribute at all. LINQ to XML ignores null content, so the
			// attribute is simply left out.
			if (value == null)
			{
				return null;
			}
			else
				return new XAttribute(name, RuntimeHelpers.GetObjectValue(value));
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public static XAttribute CreateNamespaceAttribute(XName name, XNamespace ns)
		{
			XAttribute ret = new XAttribute(name, (object)ns.NamespaceName);
			// This annotation is the marker RemoveNamespaceAttributes looks for. Declarations made
			// any other way are never removed.
			ret.AddAnnotation(ns);
			return ret;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		[DebuggerNonUserCode]
		private sealed class RemoveNamespaceAttributesClosure
		{
			/// <summary>
			/// Parallel to m_inScopeNs: the prefix at index i is bound to the namespace at the same
			/// index.
			/// </summary>
			readonly string[] m_inScopePrefixes;

			readonly XNamespace[] m_inScopeNs;

			readonly List<XAttribute> m_attributes;

			[EditorBrowsable(EditorBrowsableState.Never)]
			internal RemoveNamespaceAttributesClosure(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes)
			{
				this.m_inScopePrefixes = inScopePrefixes;
				this.m_inScopeNs = inScopeNs;
				this.m_attributes = attributes;
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			internal XElement ProcessXElement(XElement elem)
			{
				return InternalXmlHelper.RemoveNamespaceAttributes(this.m_inScopePrefixes, this.m_inScopeNs, this.m_attributes, elem);
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			internal object ProcessObject(object obj)
			{
				// Items that are not elements, such as text, pass through unchanged.
				XElement e = obj as XElement;
				if (e != null)
				{
					return InternalXmlHelper.RemoveNamespaceAttributes(this.m_inScopePrefixes, this.m_inScopeNs, this.m_attributes, e);
				}
				else
					return obj;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public static object RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes, object obj)
		{
			// Null, and objects that are neither an element nor a sequence, are returned as they
			// are.
			if (obj != null)
			{
				XElement elem = obj as XElement;
				if (elem != null)
				{
					return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, elem);
				}
				IEnumerable seq = obj as IEnumerable;
				if (seq != null)
				{
					return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, seq);
				}
			}
			return obj;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public static XElement RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, List<XAttribute> attributes, XElement e)
		{
			if (e != null)
			{
				XAttribute attr = e.FirstAttribute;
				while (attr != null)
				{
					// Next is read before any Remove call, because a detached attribute no longer
					// links to its siblings.
					XAttribute next = attr.NextAttribute;
					if (attr.IsNamespaceDeclaration)
					{
						XNamespace ns = attr.Annotation<XNamespace>();
						string localName = attr.Name.LocalName;
						// Declarations without the annotation are skipped entirely.
						if (ns != null)
						{
							if (inScopePrefixes != null && inScopeNs != null)
							{
								int num = inScopePrefixes.Length - 1;
								int index = 0;
								while (index <= num)
								{
									string prefix = inScopePrefixes[index];
									XNamespace scopeNs = inScopeNs[index];
									// The declaration's local name is its prefix. With ("p", A) in
									// scope, xmlns:p=A is removed as redundant, while xmlns:p=B is
									// kept. Either way, attr becomes null so no later step touches
									// it.
									if (localName.Equals(prefix))
									{
										if (ns == scopeNs)
										{
											attr.Remove();
										}
										attr = null;
										break;
									}
									index = index + 1;
								}
							}
							// Next, the declaration is checked against those already collected, by
							// the same prefix-and-namespace rule. Only annotated entries in the
							// list take part.
							if (attr != null)
							{
								if (attributes != null)
								{
									int num = attributes.Count - 1;
									int index = 0;
									while (index <= num)
									{
										XAttribute attribute = attributes[index];
										string name = attribute.Name.LocalName;
										XNamespace ns1 = attribute.Annotation<XNamespace>();
										if (ns1 != null)
										{
											if (localName.Equals(name))
											{
												if (ns == ns1)
												{
													attr.Remove();
												}
												attr = null;
												break;
											}
										}
										index = index + 1;
									}
								}
								if (attr != null)
								{
									// A declaration matched nowhere is moved off the element into
									// the shared list. Later elements with the same prefix and
									// namespace then lose their copy in the loop above.
									attr.Remove();
									attributes.Add(attr);
								}
							}
						}
					}
					attr = next;
				}
			}
			return e;
		}
	}
}
