' 测试项目可使用本机型的模块（Friend）
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT861.Tests")>
