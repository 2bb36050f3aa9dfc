Namespace My.Resources
	
	''' <summary>
	''' Button images of frmStern from My Project\Resources.resx.
	''' </summary>
	Friend Module Resources
		
		Private resourceMan As Global.System.Resources.ResourceManager
		
		Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				If resourceMan Is Nothing Then
					resourceMan = New Global.System.Resources.ResourceManager("Stern.Resources", GetType(Resources).Assembly)
				End If
				Return resourceMan
			End Get
		End Property
		
		Friend ReadOnly Property OPEN() As Bitmap
			Get
				Return CType(ResourceManager.GetObject("OPEN"), Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property DISK04() As Bitmap
			Get
				Return CType(ResourceManager.GetObject("DISK04"), Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property PREVIEW() As Bitmap
			Get
				Return CType(ResourceManager.GetObject("PREVIEW"), Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property COPY() As Bitmap
			Get
				Return CType(ResourceManager.GetObject("COPY"), Bitmap)
			End Get
		End Property
		
		Friend ReadOnly Property W95MBX01() As Bitmap
			Get
				Return CType(ResourceManager.GetObject("W95MBX01"), Bitmap)
			End Get
		End Property
		
	End Module
	
End Namespace
