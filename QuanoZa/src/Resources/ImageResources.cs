/*
 * Gives typed, read-only access to icons and bitmaps embedded in the assembly's resources. Every
 * property shares one ResourceManager, which is built on first use from the assembly that defines
 * ImageResources. Each property looks up its resource name through ResourceNames.Get with a fixed
 * index. It then fetches the object using the shared resourceCulture and casts it to Icon or
 * Bitmap. Setting Culture before reading a property changes which localized resource set the later
 * lookups use.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Resources;

namespace Resources
{
	[global::Microsoft.VisualBasic.CompilerServices.StandardModule]
	[global::System.CodeDom.Compiler.GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
	[global::System.Diagnostics.DebuggerNonUserCode]
	[global::Microsoft.VisualBasic.HideModuleName]
	internal sealed class ImageResources
	{
		/// <summary>
		/// Created on the first read of Manager and reused afterwards. Nothing resets it, so the
		/// base name chosen there holds for the rest of the process.
		/// </summary>
		private static ResourceManager resourceMan;

		/// <summary>
		/// Passed unchanged to every GetObject call. While it is null, ResourceManager resolves
		/// lookups against the thread's current UI culture.
		/// </summary>
		private static CultureInfo resourceCulture;

		[EditorBrowsable(EditorBrowsableState.Advanced)]
		internal static ResourceManager Manager
		{
			get
			{
				// The check runs on every read, so only the first access pays for building the
				// manager; later reads return the cached instance.
				if (object.ReferenceEquals(resourceMan, null))
				{
					// The base name comes from ResourceNames.Get, and the lookup is bound to the
					// assembly that defines ImageResources, so resources in other assemblies are
					// not reached.
					ResourceManager resourceManager = new ResourceManager(ResourceNames.Get(0), typeof(ImageResources).Assembly);
					resourceMan = resourceManager;
				}
				return resourceMan;
			}
		}

		[EditorBrowsable(EditorBrowsableState.Advanced)]
		internal static CultureInfo Culture
		{
			get
			{
				return resourceCulture;
			}
			// The value sits in a static field read by every getter, so changing it affects all
			// later property reads at once.
			set
			{
				resourceCulture = value;
			}
		}

		internal static System.Drawing.Icon _error
		{
			get
			{
				// GetObject returns null when the resolved set has no resource of this name, and
				// the cast then yields null. A resource stored as a different type makes the cast
				// throw InvalidCastException.
				object obj = Manager.GetObject(ResourceNames.Get(50), resourceCulture);
				return (System.Drawing.Icon)obj;
			}
		}

		internal static System.Drawing.Bitmap applications_education_language
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(66), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap certificate_server
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(132), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap clock
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(172), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Computer
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(186), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap configure
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(206), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Desktop
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(228), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap dialog_error
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(246), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap dialog_ok_apply
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(274), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap document_new
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(308), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap document_open_folder
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(336), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Drive
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(380), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap edit_text_frame_update
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(394), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap format_stroke_color
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(442), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap format_text_color
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(484), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap go_home
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(522), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap help_about
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(540), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Hidden
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(564), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Icon Icon
		{
			get
			{
				// Only this property and _error cast to Icon, so their stored resources must be
				// icons rather than bitmaps.
				object obj = Manager.GetObject(ResourceNames.Get(580), resourceCulture);
				return (System.Drawing.Icon)obj;
			}
		}

		internal static System.Drawing.Bitmap keys
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(592), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Large
		{
			get
			{
				// Large, Medium, Normal and Small are separate resources with their own indices,
				// and each is fetched on its own.
				object obj = Manager.GetObject(ResourceNames.Get(604), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap mail_message_new
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(618), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Medium
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(654), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap MZ_FI_LOGO_24
		{
			get
			{
				// Each read performs a new lookup through the shared manager, so code that draws
				// the image repeatedly can keep the returned object instead of reading the
				// property again.
				object obj = Manager.GetObject(ResourceNames.Get(670), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap MZ_FI_LOGO_96
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(700), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Normal
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(730), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap preferences_system_time
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(746), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Removable
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(796), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap Small
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(818), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap system_help
		{
			get
			{
				object obj = Manager.GetObject(ResourceNames.Get(832), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}

		internal static System.Drawing.Bitmap view_web_browser_dom_tree
		{
			get
			{
				// A new image follows the same pattern: its own ResourceNames.Get index, a
				// GetObject call with resourceCulture, and a cast that matches the stored type.
				object obj = Manager.GetObject(ResourceNames.Get(858), resourceCulture);
				return (System.Drawing.Bitmap)obj;
			}
		}
	}
}
