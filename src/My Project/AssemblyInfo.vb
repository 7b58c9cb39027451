Imports System.Reflection
Imports System.Runtime.InteropServices

' 有关程序集的一般信息由以下
' 控制的一组特性特性集控制。更改这些特性值可修改
' 与程序集关联的信息。

' 将 ComVisible 设置为 false 使此程序集中的类型
' 对 COM 组件不可见。如果需要从 COM 访问此程序集中的
' 类型，则将 ComVisible 特性设置为 true。
<Assembly: ComVisible(False)> 

' 如果此项目向 COM 公开，则以下 GUID 是 typelib 的 ID。
<Assembly: Guid("33F5DF1A-70DC-4A03-A628-28BC9F3D6CC6")> 
