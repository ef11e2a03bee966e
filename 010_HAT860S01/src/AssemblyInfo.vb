' 测试项目可访问本项目的模块（Friend）
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT860S01.Tests")>
