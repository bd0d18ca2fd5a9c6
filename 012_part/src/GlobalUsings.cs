// The generated structs name TGLBReturnStruct without a namespace: it is LyGLB00T's Thrift form.
global using TGLBReturnStruct = LyGLB00T.TGLBReturnStruct;
