SELECT Id, GroupId, Number, Email, Phone, Copy, DueDate, Delay, Code, Amount, Amount2, Currency FROM {Table} ORDER BY Id
